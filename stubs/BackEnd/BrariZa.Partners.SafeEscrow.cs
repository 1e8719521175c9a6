// Part of the plain stand-in for the product's back end: SafeEscrow's routes (010's SafeEscrow form,
// ccData code 34). SafeEscrow's branches and document types are lists a person puts in the store
// (partnerlists). A transaction the form sends is filed (safeescrowtransactions) with its checks and
// wires (the XML's Disbursements, as Items), its receipts, the rows the form saves (given ids, read
// back when the form builds the next transaction) and the documents sent with it. The actions work on
// it: the printable checks are its checks neither held nor wired; a print of checks or the updated
// ledger is a PDF made from what the suite sent, filed as a document of the file (its bytes in the
// cloud storage where the suite reads documents); holds are released; a release of funds is checked
// against the receipts and confirmed with an authorization code the stand-in keeps on the transaction
// (ReleaseAuthCode: it sends none); an update or a cancel. SafeEscrow's exceptions are its own, so
// none come back.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Globalization;
using System.Linq;
using System.Xml.Linq;
using Microsoft.WindowsAzure.Storage;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>Files a document a partner made for the file as the suite files its own: its bytes in the cloud
        /// storage GetAzureAccountInfo names (container/ClientID/CCMasterID/name) and a document record; its DocumentID.</summary>
        private static long PartnerDocument(int clientId, long ccMasterId, string name, string docType, string user, byte[] content)
        {
            DocumentBlob(clientId, ccMasterId, name).UploadFromByteArray(content, 0, content.Length);
            var doc = Store.Where("documents", d => d.Num("ClientID") == clientId && d.Num("CCMasterId") == ccMasterId && d.Is("DocumentName", name)).FirstOrDefault()
                ?? Store.Add("documents", "DocumentID", new JObject { ["ClientID"] = clientId, ["CCMasterId"] = ccMasterId, ["DocumentName"] = name });
            foreach (var m in new JObject { ["StorageID"] = 0, ["DocumentExtn"] = "pdf", ["DocType"] = docType, ["Active"] = true, ["FileSize"] = content.Length, ["CreatedBy"] = user, ["CreatedDateTime"] = DateTime.Now }.Properties())
                doc.Data[m.Name] = m.Value;
            Store.Save(doc);
            return long.Parse(doc.Key);
        }

        /// <summary>A file's document in the cloud storage GetAzureAccountInfo names (container/ClientID/CCMasterID/name).</summary>
        private static Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob DocumentBlob(long clientId, long ccMasterId, string name)
        {
            var s = ConfigurationManager.AppSettings;
            return CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + s["cloudAccountName"] + ";AccountKey=" + s["cloudAccountKey"])
                .CreateCloudBlobClient().GetContainerReference(s["cloudBlobContainer"] + "/" + clientId + "/" + ccMasterId + "/").GetBlockBlobReference(name);
        }

        private static Row SafeEscrowTransaction(Args a)
        {
            return Store.Where("safeescrowtransactions", t => t.Num("CCMasterID") == a.L("ccMasterid") && (a.I("ClientID") == 0 || t.Num("ClientID") == a.I("ClientID"))).LastOrDefault();
        }

        private static decimal Amount(JObject o, string member)
        {
            decimal d;
            return decimal.TryParse(o.Str(member), NumberStyles.Any, CultureInfo.InvariantCulture, out d) ? d : 0;
        }

        /// <summary>Takes what the form sent into the transaction: the XML's disbursements as its Items (an item keeps
        /// its id, print and release by ExternalId), its receipts, the rows the form saves (new ones get an id), the documents.</summary>
        private static void SafeEscrowTake(Row t, Args a)
        {
            var xml = XDocument.Parse(a.S("XML")).Root;
            Func<XElement, string, string> val = (e, n) => (string)e.Element(n) ?? "";
            var before = (t.Data.Get("Items") as JArray ?? new JArray()).OfType<JObject>().ToList();
            var items = new JArray();
            foreach (var d in xml.Elements("Disbursements").Elements())
            {
                var old = before.FirstOrDefault(o => o.Is("ExternalId", val(d, "ExternalId")));
                var item = new JObject
                {
                    ["Id"] = old == null ? Guid.NewGuid().ToString() : old.Str("Id"), ["ExternalId"] = val(d, "ExternalId"), ["Payee"] = val(d, "Payee"),
                    ["Description"] = val(d, "Description"), ["Amount"] = decimal.Parse(val(d, "Amount") == "" ? "0" : val(d, "Amount"), CultureInfo.InvariantCulture),
                    ["Medium"] = val(d, "Medium"), ["Hold"] = val(d, "HoldStatus") == "true" && !(old != null && old.Is("Released", true)),
                    ["Released"] = old != null && old.Is("Released", true), ["documentID"] = old == null ? 0 : old.Num("documentID"), ["fileName"] = old == null ? "" : old.Str("fileName")
                };
                items.Add(item);
            }
            t.Data["Items"] = items;
            t.Data["Receipts"] = new JArray(xml.Elements("Receipts").Elements().Select(r => new JObject { ["Payee"] = val(r, "Payee"), ["Description"] = val(r, "Description"), ["Amount"] = val(r, "Amount") }));
            foreach (var saved in new[] { "ProceedsSave", "DisbursementsSave" })
            {
                var rows = a[saved] as JArray ?? new JArray();
                foreach (var row in rows.OfType<JObject>().Where(r => r.Num("ID") == 0)) row["ID"] = Store.NextId("safeescrowrows");
                t.Data[saved] = rows;
            }
            SafeEscrowDocuments(t, a);
            t.Data["Request"] = Body(a).ToString(Newtonsoft.Json.Formatting.None);
            if (a.B("finalLedger")) t.Data["FinalLedgerDate"] = DateTime.Now;
        }

        private static void SafeEscrowDocuments(Row t, Args a)
        {
            var docs = t.Data.Get("Docs") as JArray ?? new JArray();
            foreach (var d in (a["documents"] as JArray ?? new JArray()).OfType<JObject>())
                docs.Add(new JObject { ["Old_DocID"] = d.Num("DocumentID"), ["DocName"] = d.Str("DocumentName"), ["DocType"] = d.Str("DocumentType"), ["DocDate"] = DateTime.Now });
            t.Data["Docs"] = docs;
        }

        /// <summary>A check or wire of the transaction as the form's Hold reads it.</summary>
        private static JObject SafeEscrowHold(JObject item)
        {
            var status = item.Is("Hold", true) ? "On Hold" : item.Is("Medium", "Wire") ? "Wire" : item.Num("documentID") != 0 ? "Printed" : "Ready to print";
            return new JObject
            {
                ["Selected"] = false, ["Id"] = item["Id"], ["Payee"] = item["Payee"], ["Amount"] = item["Amount"], ["Status"] = status,
                ["documentID"] = item.Num("documentID"), ["fileName"] = item.Str("fileName"), ["Success"] = true, ["ErrMsg"] = ""
            };
        }

        private static IEnumerable<JObject> SafeEscrowItems(Row t) { return (t.Data.Get("Items") as JArray ?? new JArray()).OfType<JObject>(); }

        /// <summary>The items an action names (checksOrHolds by Id), or all those it may work on when All is set.</summary>
        private static List<JObject> SafeEscrowChosen(Row t, Args a, Func<JObject, bool> may)
        {
            var ids = (a["checksOrHolds"] as JArray ?? new JArray()).OfType<JObject>().Select(h => h.Str("Id")).ToList();
            return SafeEscrowItems(t).Where(i => may(i) && (a.B("All") || ids.Contains(i.Str("Id"), StringComparer.OrdinalIgnoreCase))).ToList();
        }

        private static bool Printable(JObject item) { return item.Is("Medium", "Check") && !item.Is("Hold", true); }

        /// <summary>A PDF of lines for the transaction's file, filed as its document; the answer the form reads (fileName, DocumentID).</summary>
        private static JToken SafeEscrowDocument(Row t, Args a, string title, string docType, IEnumerable<string> lines, Action<string, long> filed = null)
        {
            var fileNo = StoredFileNo(t.Data.Num("CCMasterID"));
            var name = "SafeEscrow " + title + " " + fileNo + " " + DateTime.Now.ToString("yyyyMMddHHmmss", CultureInfo.InvariantCulture) + ".pdf";
            long id;
            try
            {
                id = PartnerDocument((int)t.Data.Num("ClientID"), t.Data.Num("CCMasterID"), name, docType, a.S("emailID"),
                    Pdf("SafeEscrow " + title + " - file " + fileNo, lines.Concat(new[] { "", "Made by the back end's stand-in from what the suite sent to SafeEscrow." })));
            }
            catch (Exception e)
            {
                return Replied(false, "The " + title.ToLowerInvariant() + " could not be stored: " + e.Message);
            }
            if (filed != null) filed(name, id);
            Store.Save(t);
            return Replied(true, "", new JObject { ["fileName"] = name, ["DocumentID"] = id });
        }

        private static string StoredFileNo(long ccMasterId)
        {
            var file = TelteNex.File(ccMasterId);
            return file == null ? "" : ((JObject)file.Data.Get("CCMaster") ?? new JObject()).Str("FILENO").Trim();
        }

        private static string Money(decimal d) { return d.ToString("N2", CultureInfo.InvariantCulture); }

        private static readonly Dictionary<string, Func<Args, JToken>> SafeEscrowRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["safeescrow/getlendersunderwriters"] = a => Replied(true, "", new JObject
            {
                ["Branches"] = PartnerList("SafeEscrow", "Branches"), ["DocumentTypes"] = PartnerList("SafeEscrow", "DocumentTypes"),
                ["fileBranch"] = SafeEscrowTransaction(a)?.Data.Str("Branch") ?? "", ["fileUnderwriter"] = SafeEscrowTransaction(a)?.Data.Str("Underwriter") ?? ""
            }),
            ["safeescrow/getproceedsdisbursements"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                return Replied(true, "", new JObject { ["proceeds"] = t?.Data.Get("ProceedsSave") ?? new JArray(), ["disbursements"] = t?.Data.Get("DisbursementsSave") ?? new JArray() });
            },
            ["safeescrow/transaction"] = a =>
            {
                if (TelteNex.File(a.L("ccMasterid")) == null) return Replied(false, "The file is not in the back end.");
                var t = Store.Add("safeescrowtransactions", "SafeEscrowID", new JObject
                {
                    ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = a.L("ccMasterid"), ["TransactionID"] = Guid.NewGuid(), ["CreatedBy"] = a.S("emailID"), ["CreatedDate"] = DateTime.Now,
                    ["TransactionStatus"] = "Submitted", ["Branch"] = a.S("Branch"), ["Underwriter"] = a.S("Underwriter"), ["Actions"] = new JArray()
                });
                SafeEscrowTake(t, a);
                Store.Save(t);
                return Replied(true, "", new JObject { ["orderId"] = t.Key });
            },
            ["safeescrow/transaction/history"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                var status = t == null ? "" : t.Data.Str("TransactionStatus");
                var actions = t == null || status == "Cancelled" ? new string[0] : status == "Funds Released" ? new[] { "GetLedger" }
                    : new[] { "Update", "RequestPrintableChecks", "GetLedger", "RequestReleaseFunds", "CancelTransaction" };
                return Replied(true, "", new JObject
                {
                    ["history"] = t == null ? new JArray() : new JArray(t.Data.DeepClone()), ["AvailableActions"] = new JArray(actions),
                    ["holds"] = Replied(true, "", new JObject { ["holds"] = t == null ? new JArray() : new JArray(SafeEscrowItems(t).Where(i => i.Is("Hold", true)).Select(SafeEscrowHold)) }),
                    ["Docs"] = t?.Data.Get("Docs") ?? new JArray(), ["exceptions"] = Replied(true, "", new JObject { ["gbu"] = new JArray() }), ["ReleaseFunds"] = t?.Data.Str("ReleaseFunds") ?? ""
                });
            },
            ["safeescrow/transaction/update"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null || t.Data.Is("TransactionStatus", "Cancelled")) return Replied(false, "The file has no open SafeEscrow transaction.");
                SafeEscrowTake(t, a);
                t.Data["TransactionStatus"] = "Updated";
                t.Data["LastPulledDate"] = DateTime.Now;
                Store.Save(t);
                return Replied(true, "Transaction " + t.Data.Str("TransactionID") + " updated.");
            },
            ["safeescrow/transaction/cancel"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null) return Replied(false, "The file has no SafeEscrow transaction.");
                t.Data["TransactionStatus"] = "Cancelled";
                Store.Save(t);
                return Replied(true, "Transaction " + t.Data.Str("TransactionID") + " cancelled.");
            },
            ["safeescrow/transaction/uploaddocuments"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null) return Replied(false, "The file has no SafeEscrow transaction.");
                SafeEscrowDocuments(t, a);
                Store.Save(t);
                return Replied(true);
            },
            ["safeescrow/getprintablechecks"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                return t == null ? Replied(false, "The file has no SafeEscrow transaction.")
                    : Replied(true, "", new JObject { ["holds"] = new JArray(SafeEscrowItems(t).Where(Printable).Select(SafeEscrowHold)) });
            },
            ["safeescrow/printcheck"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null) return Replied(false, "The file has no SafeEscrow transaction.");
                var checks = SafeEscrowChosen(t, a, Printable);
                if (checks.Count == 0) return Replied(false, "There are no checks to print.");
                return SafeEscrowDocument(t, a, "Checks", "Checks", checks.Select(c => "Pay to " + c.Str("Payee") + "  $" + Money(Amount(c, "Amount")) + "  (" + c.Str("Description") + ")"),
                    (name, id) => { foreach (var c in checks) { c["documentID"] = id; c["fileName"] = name; } });
            },
            ["safeescrow/getupdatedledger"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null) return Replied(false, "The file has no SafeEscrow transaction.");
                var receipts = (t.Data.Get("Receipts") as JArray ?? new JArray()).OfType<JObject>().ToList();
                var items = SafeEscrowItems(t).ToList();
                var lines = new List<string> { "Transaction " + t.Data.Str("TransactionID") + "  status " + t.Data.Str("TransactionStatus"), "", "Receipts" };
                lines.AddRange(receipts.Select(r => "  " + r.Str("Payee") + "  " + r.Str("Description") + "  $" + Money(Amount(r, "Amount"))));
                lines.Add("Disbursements");
                lines.AddRange(items.Select(i => "  " + i.Str("Payee") + "  " + i.Str("Description") + "  $" + Money(Amount(i, "Amount")) + "  " + SafeEscrowHold(i).Str("Status")));
                var balance = receipts.Sum(r => Amount(r, "Amount")) - items.Sum(i => Amount(i, "Amount"));
                lines.Add("Balance  $" + Money(balance));
                return SafeEscrowDocument(t, a, "Ledger", "Ledger", lines);
            },
            ["safeescrow/releasehold"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null) return Replied(false, "The file has no SafeEscrow transaction.");
                var holds = SafeEscrowChosen(t, a, i => i.Is("Hold", true));
                foreach (var h in holds) { h["Hold"] = false; h["Released"] = true; }
                Store.Save(t);
                return holds.Count == 0 ? Replied(false, "No hold was released.") : Replied(true, holds.Count + " hold(s) released.");
            },
            // A release is asked for once the receipts cover the disbursements and nothing is held; SafeEscrow's
            // authorization code is kept on the transaction (ReleaseAuthCode) and must come back with the release.
            ["safeescrow/requestreleasefunds"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null || t.Data.Is("TransactionStatus", "Cancelled")) return Replied(false, "The file has no open SafeEscrow transaction.");
                var received = (t.Data.Get("Receipts") as JArray ?? new JArray()).OfType<JObject>().Sum(r => Amount(r, "Amount"));
                var paid = SafeEscrowItems(t).Sum(i => Amount(i, "Amount"));
                var held = SafeEscrowItems(t).Count(i => i.Is("Hold", true));
                if (held > 0) return Replied(false, held + " disbursement(s) are on hold.");
                if (received < paid) return Replied(false, "The receipts ($" + Money(received) + ") do not cover the disbursements ($" + Money(paid) + ").");
                t.Data["ReleaseAuthCode"] = new Random().Next(100000, 999999).ToString(CultureInfo.InvariantCulture);
                t.Data["TransactionStatus"] = "Release Requested";
                Store.Save(t);
                return Replied(true, "The receipts ($" + Money(received) + ") cover the disbursements ($" + Money(paid) + "). Enter SafeEscrow's authorization code to release the funds.");
            },
            ["safeescrow/releasefunds"] = a =>
            {
                var t = SafeEscrowTransaction(a);
                if (t == null || t.Data.Str("ReleaseAuthCode") == "") return Replied(false, "No release of funds was requested for this transaction.");
                if (!t.Data.Is("ReleaseAuthCode", a.S("AuthCode"))) return Replied(false, "The authorization code is not the one SafeEscrow issued.");
                t.Data["TransactionStatus"] = "Funds Released";
                t.Data["ReleaseFunds"] = "Funds released " + DateTime.Now.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) + " by " + a.S("emailID");
                Store.Save(t);
                return Replied(true, "Funds released.");
            },
        };
    }
}
