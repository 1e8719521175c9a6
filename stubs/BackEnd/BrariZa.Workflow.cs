// Part of the plain stand-in for the product's back end: the workflow routes (009's workflow tabs and
// editors, 010's WorkflowAdmin). What the suite sends is kept in the store:
//   wfareas/<lkpAreaID>.json   a client's areas (tlkpArea, with Users: the users who may work it)
//   wftasks/<lkpTaskID>.json   an area's tasks (tlkpTask; NeedByDate "ClosingDate - 5", "OrderMadeDate + 3" ...)
//   wffileareas/<AreaID>.json  an area of a file assigned to a user
//   wffiletasks/<TaskID>.json  a file's tasks, made from its areas' tasks when the area is assigned, and the
//                              tasks added by hand in the dashboard (OtherTaskID, with or without a file)
// Standard tasks are put in the store by hand (wfstandardtasks/<ID>.json: ID, Name): the product's web
// site makes them; they follow the placeholder 0 that the admin form reads as none. A user's workflow rights are the user record's ClientAdministrator and WorkflowAdmin.
// Unassigned files are the client's open files (files/, saved by the sync) with no area assigned; a file is
// completed when each of its tasks is completed or ignored. Need-by dates count weekdays from the file's
// closing or order date (no holiday calendar is kept here).
// Routes: WorkFlow/GetWorkFlowpermission, GetUsersByArea, GetAreasAndTasksByClientID, GetStandardTasks,
// AddUpdateArea, AddUpdateTask, DeleteTaskArea, GetAreasByClientIdCCmasterID, UpdateAreaAssignment,
// GetUnAssignedFiles, GetAssignedFiles, GetCompletedFiles, GetTasksAssignedToUser, GetAllTasks,
// GetTasksCreatedBy, CreateNewTask, StartATask, UnStartATask, CompleteATask, IgnoreTask, CancelWFFile.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static IEnumerable<JObject> WfAreas(int clientId)
        {
            return Store.Where("wfareas", r => r.Num("ClientID") == clientId).Select(r => r.Data).OrderBy(r => r.Num("SortOrder"));
        }

        private static IEnumerable<JObject> WfAreaTasks(int clientId)
        {
            var areas = WfAreas(clientId).Select(r => r.Num("lkpAreaID")).ToList();
            return Store.All("wftasks").Select(r => r.Data).Where(t => areas.Contains(t.Num("lkpAreaID"))).OrderBy(t => t.Num("SortOrder"));
        }

        private static IEnumerable<Row> WfFileAreas(int clientId, long ccMasterId = 0)
        {
            return Store.Where("wffileareas", r => r.Num("ClientID") == clientId && (ccMasterId == 0 || r.Num("ccMasterID") == ccMasterId));
        }

        private static IEnumerable<Row> WfFileTasks(int clientId)
        {
            return Store.Where("wffiletasks", r => r.Num("ClientID") == clientId);
        }

        private static bool TaskDone(JObject task) { return TelteNex.StoredDate(task.Get("completionDate")).HasValue || task.Get("ignoreTask") != null && (bool)task.Get("ignoreTask"); }

        private static bool WfCanceled(long ccMasterId) { var v = TelteNex.Setting("filesettings", ccMasterId, "WorkflowCanceled"); return v != null && (bool)v; }

        private static IEnumerable<JObject> UsersOfClient(int clientId)
        {
            return Store.Where("users", u => u.Num("ClientID") == clientId).Select(r => r.Data);
        }

        /// <summary>A file of the workflow lists (WF.files).</summary>
        private static JObject WfFileOf(Row file)
        {
            var m = TelteNex.FileMaster(file.Data);
            return new JObject
            {
                ["ccmasterid"] = long.Parse(file.Key), ["fileno"] = m.Str("FILENO"), ["propertyAddress"] = FileAddress(file.Data),
                ["closingDate"] = m.Get("CLOSEDATE"), ["fileCreationDate"] = m.Get("ORDMADEDAT"), ["FileStatus"] = WfCanceled(long.Parse(file.Key)) ? "Canceled" : m.Str("FILESTATUS")
            };
        }

        /// <summary>A task as the workflow lists show it (WF.Task), with its file's and area's names.</summary>
        private static JObject WfTaskOf(JObject t)
        {
            var task = (JObject)t.DeepClone();
            var file = TelteNex.File(t.Num("ccMasterID"));
            var area = Store.Get("wfareas", t.Str("lkpAreaID"));
            if (file != null) foreach (var p in WfFileOf(file).Properties()) task[p.Name] = p.Value;
            task["ccmasterid"] = t.Num("ccMasterID");
            task["AreaName"] = area == null ? "" : area.Data.Str("AreaName");
            task["AreaSortOrder"] = area == null ? 0 : area.Data.Num("SortOrder");
            var needBy = TelteNex.StoredDate(t.Get("needByDate"));
            task["Status"] = TelteNex.StoredDate(t.Get("completionDate")).HasValue ? "Green" : t.Get("ignoreTask") != null && (bool)t.Get("ignoreTask") ? "None"
                : needBy.HasValue && needBy.Value.Date < DateTime.Today ? "Red" : "Yellow";
            return task;
        }

        /// <summary>"ClosingDate - 5": five weekdays before the file's closing date; OrderMadeDate counts from its order date.</summary>
        private static DateTime? WfNeedBy(string rule, JObject master)
        {
            var parts = (rule ?? "").Split(' ');
            int days;
            if (parts.Length != 3 || !int.TryParse(parts[2], out days)) return null;
            var date = TelteNex.StoredDate(master.Get(parts[0] == "ClosingDate" ? "CLOSEDATE" : "ORDMADEDAT"));
            if (!date.HasValue) return null;
            var d = date.Value.Date;
            for (var step = parts[1] == "-" ? -1 : 1; days > 0; )
            {
                d = d.AddDays(step);
                if (d.DayOfWeek != DayOfWeek.Saturday && d.DayOfWeek != DayOfWeek.Sunday) days--;
            }
            return d;
        }

        private static JToken WfFilesResponse(int clientId, IEnumerable<Row> files, bool withTasks)
        {
            var list = files.ToList();
            var ids = list.Select(f => long.Parse(f.Key)).ToList();
            var answer = Listed("files", list.Select(WfFileOf));
            answer["areas"] = new JArray(WfFileAreas(clientId).Where(r => ids.Contains(r.Data.Num("ccMasterID"))).Select(r =>
            {
                var area = Store.Get("wfareas", r.Data.Str("lkpAreaID"));
                return new JObject
                {
                    ["AreaName"] = area == null ? "" : area.Data.Str("AreaName"), ["lkpAreaID"] = r.Data.Num("lkpAreaID"), ["AssignedTo"] = r.Data.Str("AssignedTo"),
                    ["ccMasterID"] = r.Data.Num("ccMasterID"), ["AreaID"] = r.Data.Num("AreaID"), ["sortOrder"] = area == null ? 0 : area.Data.Num("SortOrder")
                };
            }));
            answer["tasks"] = new JArray(withTasks ? WfFileTasks(clientId).Where(t => ids.Contains(t.Data.Num("ccMasterID"))).Select(t => WfTaskOf(t.Data)) : new JObject[0]);
            return answer;
        }

        private static IEnumerable<Row> WfAssignedFiles(int clientId)
        {
            var assigned = WfFileAreas(clientId).Select(r => r.Data.Num("ccMasterID")).Distinct().ToList();
            return TelteNex.ClientFiles(clientId).Where(f => assigned.Contains(long.Parse(f.Key)) && !WfCanceled(long.Parse(f.Key)));
        }

        private static bool WfCompleted(int clientId, Row file)
        {
            var tasks = WfFileTasks(clientId).Where(t => t.Data.Num("ccMasterID") == long.Parse(file.Key)).ToList();
            return tasks.Count > 0 && tasks.All(t => TaskDone(t.Data));
        }

        private static JToken WfTaskList(int clientId, Func<JObject, bool> which)
        {
            var tasks = WfFileTasks(clientId).Select(t => t.Data).Where(which).ToList();
            var answer = Listed("tasks", tasks.Select(WfTaskOf));
            answer["tfiles"] = new JArray(tasks.Select(t => t.Num("ccMasterID")).Distinct().Select(id => TelteNex.File(id)).Where(f => f != null).Select(WfFileOf));
            return answer;
        }

        private static JToken WfUpdateTask(Args a, Action<JObject> change)
        {
            var row = Store.Get("wffiletasks", a.S("TaskID"));
            if (row == null) return Done(false, "No such task");
            change(row.Data);
            Store.Save(row);
            return Done(true);
        }

        private static void WfAssignArea(int clientId, long ccMasterId, JObject area, string user, string by)
        {
            var row = WfFileAreas(clientId, ccMasterId).FirstOrDefault(r => r.Data.Num("lkpAreaID") == area.Num("lkpAreaID"));
            if (row == null)
                row = Store.Add("wffileareas", "AreaID", new JObject { ["ClientID"] = clientId, ["ccMasterID"] = ccMasterId, ["lkpAreaID"] = area.Num("lkpAreaID") });
            row.Data["AssignedTo"] = user;
            row.Data["AssignedBy"] = by;
            row.Data["AssignedDate"] = DateTime.Now;
            Store.Save(row);
            var file = TelteNex.File(ccMasterId);
            var tasks = WfFileTasks(clientId).Where(t => t.Data.Num("ccMasterID") == ccMasterId && t.Data.Num("lkpAreaID") == area.Num("lkpAreaID")).ToList();
            if (tasks.Count == 0)
                foreach (var t in WfAreaTasks(clientId).Where(t => t.Num("lkpAreaID") == area.Num("lkpAreaID")))
                    Store.Add("wffiletasks", "TaskID", new JObject
                    {
                        ["ClientID"] = clientId, ["ccMasterID"] = ccMasterId, ["lkpAreaID"] = t.Num("lkpAreaID"), ["lkpTaskID"] = t.Num("lkpTaskID"),
                        ["TaskName"] = t.Str("TaskName"), ["sortOrder"] = t.Num("SortOrder"), ["AssignedUser"] = user, ["CreatedBy"] = by, ["OtherTaskID"] = 0,
                        ["needByDate"] = file == null ? null : WfNeedBy(t.Str("NeedByDate"), TelteNex.FileMaster(file.Data)), ["ignoreTask"] = false, ["Notes"] = ""
                    });
            foreach (var t in tasks.Where(t => !TaskDone(t.Data))) { t.Data["AssignedUser"] = user; Store.Save(t); }
        }

        private static readonly Dictionary<string, Func<Args, JToken>> WorkflowRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["workflow/getworkflowpermission"] = a =>
            {
                var u = User(a.S("emailAddress"));
                var mine = u != null && u.Num("ClientID") == a.I("ClientID");
                return new JObject
                {
                    ["isClientAdmin"] = mine && u.Get("ClientAdministrator") != null && (bool)u.Get("ClientAdministrator"),
                    ["isWorkFlowAdmin"] = mine && u.Get("WorkflowAdmin") != null && (bool)u.Get("WorkflowAdmin")
                };
            },
            ["workflow/getusersbyarea"] = a =>
            {
                var areas = WfAreas(a.I("ClientID")).ToList();
                var answer = Listed("users", areas.SelectMany(r => (r.Get("Users") as JArray ?? new JArray()).Select(u => new JObject { ["ID"] = 0, ["lkpAreaID"] = r.Num("lkpAreaID"), ["User"] = u })));
                answer["defaults"] = new JObject(areas.Where(r => r.Str("DefaultAssigneduser") != "").Select(r => new JProperty(r.Str("lkpAreaID"), r.Str("DefaultAssigneduser"))));
                answer["allUsers"] = new JArray(UsersOfClient(a.I("ClientID")).Select(u => u.Str("Email")));
                return answer;
            },
            ["workflow/getareasandtasksbyclientid"] = a =>
            {
                var areas = WfAreas(a.I("ClientID")).ToList();
                var answer = Listed("tasks", WfAreaTasks(a.I("ClientID")));
                answer["areas"] = new JArray(areas.Select(r => { var c = (JObject)r.DeepClone(); c.Remove("Users"); return c; }));
                answer["userassignedtoArea"] = new JArray(areas.SelectMany(r => (r.Get("Users") as JArray ?? new JArray()).Select(u => new JObject { ["ID"] = 0, ["lkpAreaID"] = r.Num("lkpAreaID"), ["User"] = u })));
                answer["AllUsers"] = new JArray(UsersOfClient(a.I("ClientID")).Select(u => u.Str("Email")));
                return answer;
            },
            // The admin form takes the first entry as "no standard task" (a task of its own wording).
            ["workflow/getstandardtasks"] = a => new JObject(new[] { new JProperty("0", "--Please Select--") }
                .Concat(Store.All("wfstandardtasks").Select(t => new JProperty(t.Data.Str("ID"), t.Data.Str("Name"))))),
            ["workflow/addupdatearea"] = a =>
            {
                foreach (var request in ((JObject)a["$body"]).Get("areas").Children<JObject>())
                {
                    var area = (JObject)request.Get("area");
                    var row = area.Num("lkpAreaID") == 0 ? null : Store.Get("wfareas", area.Str("lkpAreaID"));
                    if (row != null) foreach (var p in area.Properties()) row.Data[p.Name] = p.Value;
                    if (row == null) { area["CreatedDate"] = DateTime.Now; row = Store.Add("wfareas", "lkpAreaID", area); }
                    row.Data["ModifiedDate"] = DateTime.Now;
                    if ((bool)request.Get("updateUsers")) row.Data["Users"] = request.Get("users") as JArray ?? new JArray();
                    Store.Save(row);
                }
                return Done(true);
            },
            ["workflow/addupdatetask"] = a =>
            {
                foreach (var task in ((JArray)a["$body"]).Children<JObject>())
                {
                    var row = task.Num("lkpTaskID") == 0 ? null : Store.Get("wftasks", task.Str("lkpTaskID"));
                    if (Store.Get("wfareas", task.Str("lkpAreaID")) == null) return Done(false, "No such area");
                    task["ModifedDateTIme"] = DateTime.Now;
                    if (row == null) { task["CreatedDateTime"] = DateTime.Now; Store.Add("wftasks", "lkpTaskID", task); }
                    else { foreach (var p in task.Properties()) row.Data[p.Name] = p.Value; Store.Save(row); }
                }
                return Done(true);
            },
            ["workflow/deletetaskarea"] = a =>
            {
                var row = Store.Get(a.B("isTask") ? "wftasks" : "wfareas", a.S("ID"));
                if (row == null || !a.B("isTask") && row.Data.Num("ClientID") != a.I("ClientId")) return Done(false, a.B("isTask") ? "No such task" : "No such area");
                if (!a.B("isTask")) foreach (var t in Store.Where("wftasks", t => t.Num("lkpAreaID") == a.L("ID")).ToList()) Store.Delete(t);
                return Done(Store.Delete(row));
            },
            ["workflow/getareasbyclientidccmasterid"] = a =>
            {
                var assigned = WfFileAreas(a.I("clientID"), a.L("ccMasterID")).Select(r => r.Data).ToList();
                return Listed("areas", WfAreas(a.I("clientID")).Select(r =>
                {
                    var mine = assigned.FirstOrDefault(f => f.Num("lkpAreaID") == r.Num("lkpAreaID"));
                    return new JObject
                    {
                        ["lkpAreaID"] = r.Num("lkpAreaID"), ["AreaID"] = mine == null ? null : (JToken)mine.Num("AreaID"), ["AreaName"] = r.Str("AreaName"),
                        ["AssignedUser"] = mine == null ? "" : mine.Str("AssignedTo"), ["sortOrder"] = r.Num("SortOrder")
                    };
                }));
            },
            ["workflow/updateareaassignment"] = a =>
            {
                if (TelteNex.File(a.L("ccMasterID")) == null) return Done(false, "No such file");
                foreach (var area in ((JObject)a["$body"]).Get("areas").Children<JObject>().Where(r => r.Str("AssignedUser") != ""))
                    WfAssignArea(a.I("ClientID"), a.L("ccMasterID"), area, area.Str("AssignedUser"), a.S("emailAddress"));
                return Done(true);
            },
            ["workflow/getunassignedfiles"] = a =>
            {
                var assigned = WfFileAreas(a.I("ClientID")).Select(r => r.Data.Num("ccMasterID")).ToList();
                return WfFilesResponse(a.I("ClientID"), TelteNex.ClientFiles(a.I("ClientID")).Where(f => !assigned.Contains(long.Parse(f.Key)) && !WfCanceled(long.Parse(f.Key))
                    && TelteNex.FileMaster(f.Data).Is("FILESTATUS", "O")), false);
            },
            ["workflow/getassignedfiles"] = a => WfFilesResponse(a.I("ClientID"), WfAssignedFiles(a.I("ClientID")).Where(f => !WfCompleted(a.I("ClientID"), f)
                && (!a.B("byUser") || WfFileAreas(a.I("ClientID"), long.Parse(f.Key)).Any(r => r.Data.Is("AssignedTo", a.S("emailAddress"))))), true),
            ["workflow/getcompletedfiles"] = a => WfFilesResponse(a.I("ClientID"), WfAssignedFiles(a.I("ClientID")).Where(f => WfCompleted(a.I("ClientID"), f)), true),
            ["workflow/gettasksassignedtouser"] = a => WfTaskList(a.I("ClientID"), t => t.Is("AssignedUser", a.S("emailAddress")) && !TaskDone(t) && !WfCanceled(t.Num("ccMasterID"))),
            ["workflow/getalltasks"] = a => WfTaskList(a.I("ClientID"), t => !TaskDone(t) && !WfCanceled(t.Num("ccMasterID"))),
            ["workflow/gettaskscreatedby"] = a => WfTaskList(a.I("ClientID"), t => t.Is("CreatedBy", a.S("emailAddress"))),
            ["workflow/createnewtask"] = a =>
            {
                var row = Store.Add("wffiletasks", "TaskID", new JObject
                {
                    ["ClientID"] = a.I("ClientID"), ["ccMasterID"] = a.L("ccMasterID"), ["lkpAreaID"] = 0, ["TaskName"] = a.S("TaskDesc"), ["needByDate"] = a.S("NeedBy"),
                    ["CreatedBy"] = a.S("CreatedBy"), ["AssignedUser"] = a.S("AssignedTo") == "" ? a.S("CreatedBy") : a.S("AssignedTo"), ["ignoreTask"] = false, ["Notes"] = ""
                });
                row.Data["OtherTaskID"] = row.Data["TaskID"];
                Store.Save(row);
                return Done(true);
            },
            ["workflow/startatask"] = a => WfUpdateTask(a, t => t["startDate"] = DateTime.Today),
            ["workflow/unstartatask"] = a => Store.Get("wffiletasks", a.S("TaskID")) != null && (bool)WfUpdateTask(a, t => t["startDate"] = null)["success"],
            ["workflow/ignoretask"] = a => WfUpdateTask(a, t => t["ignoreTask"] = a.B("ignore")),
            ["workflow/completeatask"] = a => WfUpdateTask(a, t =>
            {
                var completed = TelteNex.StoredDate(a.S("completionDate"));
                if (completed.HasValue && completed.Value.Year > 1) t["completionDate"] = completed.Value;
                if (a.B("updateNeedBy")) t["needByDate"] = a.S("NeedByDate");
                if (a.L("ccMasterID") != 0) t["ccMasterID"] = a.L("ccMasterID");
                t["Notes"] = a.S("notes");
            }),
            ["workflow/cancelwffile"] = a => TelteNex.File(a.L("ccMasterID")) != null && TelteNex.SetSetting("filesettings", a.L("ccMasterID"), "WorkflowCanceled", true),
        };
    }
}
