' North and South are copies of data/Company under one GUID temp root, alongside a settings folder
' and an import folder. bin/ccAzure.dat is rewritten to point at the settings folder and is
' restored in Dispose. The constructor gives North a CCMASTER record for CC-1001 and an archived
' Deed.pdf, while CC-1002 has no record. Tests call MainForm's private handlers through Run.
' Answering's timer clicks the named button in every other open form, or closes the form, so no
' box blocks. Member, Names and Archived read the grids and archive folders for the asserts.
Imports System.Reflection
Imports CALMENO.DAL.DBF
Imports DocuMover
Imports Telerik.WinControls.UI

''' <summary>
''' 019's jobs on two temporary copies of data/Company (branches North and South, named in a
''' settings folder that bin/ccAzure.dat points at) and an import folder: MainForm's Load lists the
''' import folder and the branches, and Move, Copy, Rename and Delete run as its buttons and menu
''' run them. Every message box (the licence check that no copy passes) is answered by a timer.
''' </summary>
<Collection("Forms")>
Public Class DocuMoverTests
    Implements IDisposable

    ''' <summary>
    ''' The root ends in a slash, and the paths below mix / and \, which Windows accepts alike.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "dm-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly azureFile As String = Path.Combine(Path.GetDirectoryName(GetType(dalreZa.Helper).Assembly.Location), "ccAzure.dat")
    ''' <summary>
    ''' Read when the instance is built, before the constructor overwrites the file, so Dispose can
    ''' restore it; Nothing means there was no file, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly savedAzureFile As String = If(File.Exists(azureFile), File.ReadAllText(azureFile), Nothing)
    Private ReadOnly import As String = root & "import/"

    Public Sub New()
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(DocuMoverTests).Assembly.Location), "..", "data", "Company")
        For Each branch In {"North", "South"}
            For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
                ' Each branch folder gets the same relative layout, e.g. <root>North\DATA\...
                Dim target = root & branch & f.Substring(sample.Length)
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                File.Copy(f, target)
            Next
        Next
        ' A short-lived engine used only to add CC-1001 to North's CCMASTER; it is finished before
        ' any form opens the tables.
        Dim engine As New DbRoutines
        engine.InitializeCodebase(root & "North\DATA\")
        Dim files As New welteTix.CcMasterDAL(root & "North\DATA\", engine)
        files.AddRecord(files.Initialize_Field_Values(), "CC-1001")
        engine.FinishCodebase()

        ' Settings are kept per Windows user name, under the folder that ccAzure.dat names.
        Dim settings = root & "settings/" & Environment.UserName & "/"
        Directory.CreateDirectory(settings)
        File.WriteAllText(azureFile, root & "settings/" & Environment.NewLine)
        ' South is listed first but North is the most recent company; North also has a user and
        ' the recent files CC-1001 and CC-1002, the second of which has no closing record.
        File.WriteAllText(settings & "Branches.xml",
            $"<Branches><Branch name=""South""><Path>{root}South\</Path></Branch>
              <Branch name=""North""><Path>{root}North\</Path><BrariZaUser>ann@north.test</BrariZaUser>
              <Files><LastFile_1>CC-1001</LastFile_1><LastFile_2>CC-1002</LastFile_2></Files></Branch></Branches>")
        File.WriteAllText(settings & "TelteNex.xml", "<TelteNex><MRUCompany>North</MRUCompany></TelteNex>")
        ' The source grid lists this folder.
        File.WriteAllText(settings & "Viewer.xml", $"<ViewerOptions><DoxMoverSourcePath>{import}</DoxMoverSourcePath></ViewerOptions>")
        Directory.CreateDirectory(import)
        ' Five files, of which the load lists the four that are not the .zip.
        For Each name In {"CC-1001_Deed.pdf", "xerox_CC-1002_Scan.tif", "Survey.jpg", "xerox_Plat.png", "notes.zip"}
            File.WriteAllText(import & name, name)
        Next
        ' An existing Deed.pdf under CC-1001, so Move can be seen replacing it.
        Archive("North", "CC-1001", "Deed.pdf", "old deed")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Puts ccAzure.dat back as it was found.
        If savedAzureFile Is Nothing Then File.Delete(azureFile) Else File.WriteAllText(azureFile, savedAzureFile)
        Directory.Delete(root, True)
    End Sub

    Private Sub Archive(branch As String, fileNo As String, name As String, text As String)
        Directory.CreateDirectory($"{root}{branch}/DATA/ARCHIVE DOCUMENTS/{fileNo}")
        File.WriteAllText($"{root}{branch}/DATA/ARCHIVE DOCUMENTS/{fileNo}/{name}", text)
    End Sub

    Private Function Archived(branch As String, fileNo As String) As String()
        Dim folder = $"{root}{branch}/DATA/ARCHIVE DOCUMENTS/{fileNo}"
        ' Sorted file names, or an empty array while the file has no archive folder.
        Return If(Directory.Exists(folder), Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray(), {})
    End Function

    Private Shared Function Member(form As MainForm, name As String) As Object
        ' MainForm's controls are read here as non-public properties.
        Return GetType(MainForm).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    Private Shared Function Names(grid As Object) As String()
        ' Each row's DataBoundItem is a welteTix.Documents whose name is the file name.
        Return CType(grid, RadGridView).Rows.Select(Function(r) CType(r.DataBoundItem, welteTix.Documents).name).ToArray()
    End Function

    ''' <summary>Runs a handler; each message box it shows is answered with the button named answer (else closed).</summary>
    Private Shared Sub Run(form As MainForm, handler As String, Optional answer As String = "")
        ' The handler gets Nothing as sender and empty args.
        Answering(form, Sub() GetType(MainForm).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty}), answer)
    End Sub

    Private Shared Sub Answering(form As MainForm, action As Action, Optional answer As String = "")
        Using answerer As New Timer With {.Interval = 50}
            AddHandler answerer.Tick,
                Sub()
                    ' Every open form except the main one is treated as a box to answer.
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                        ' Button text is matched without its & mnemonic, so "&Yes" matches "Yes";
                        ' the default empty answer matches only a button with no text, so boxes
                        ' are otherwise closed.
                        Dim button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
                        If button IsNot Nothing Then button.PerformClick() Else box.Close()
                    Next
                End Sub
            answerer.Start()
            ' The action runs on this thread, and any modal box it opens pumps the timer's ticks
            ' until it is answered.
            action()
        End Using
    End Sub

    <Fact>
    Public Sub LoadListsTheImportFolderTheBranchesAndTheBranchsRecentFiles()
        Using form As New MainForm
            Run(form, "MainForm_Load")
            ' Sorted, because the grid's own order is not under test.
            Assert.Equal({"CC-1001_Deed.pdf", "Survey.jpg", "xerox_CC-1002_Scan.tif", "xerox_Plat.png"}, Names(Member(form, "uxDocumentsSourceGridView")).OrderBy(Function(n) n))
            Dim branches = CType(Member(form, "uxBranchTargetDropDown"), RadDropDownList)
            ' A blank entry first, then North before South, though the xml lists South first.
            Assert.Equal({"", "North", "South"}, branches.Items.Select(Function(i) i.Text))
            ' The MRU company from TelteNex.xml is the one selected.
            Assert.Equal("North", branches.Text)
            Assert.Equal({"", "CC-1001", "CC-1002"}, CType(Member(form, "uxBranchRecentFilesDropDown"), RadDropDownList).Items.Select(Function(i) i.Text))
            ' The selected branch's BrariZaUser is shown in the status label.
            Assert.Equal("ann@north.test", CType(Member(form, "uxUser"), RadLabelElement).Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFileNumberTypedInTheFilesBoxComesOutInCapitals()
        Using form As New MainForm
            Run(form, "MainForm_Load")
            ' Each KeyPressEventArgs is kept so its KeyChar can be read after the handler changes
            ' it in place.
            Dim typed = "dm-3001".Select(Function(c) New KeyPressEventArgs(c)).ToList()
            For Each key In typed
                ' The drop-down's OnKeyPress raises its KeyPress event, where the form's handler
                ' is expected to upper-case the character.
                GetType(RadDropDownList).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Member(form, "uxBranchRecentFilesDropDown"), {key})
            Next
            Assert.Equal("DM-3001", String.Concat(typed.Select(Function(k) k.KeyChar)))
        End Using
    End Sub

    <Fact>
    Public Sub MoveFilesEachDocumentUnderTheFileNumberItsNameOrTheFilesListGives()
        Using form As New MainForm
            Run(form, "MainForm_Load")
            Dim recent = CType(Member(form, "uxBranchRecentFilesDropDown"), RadDropDownList)
            Dim move = CType(Member(form, "uxMoveButton"), RadButton)
            ' Picking a file lists its documents; Move is allowed only for a file in the branch's CCMASTER.
            recent.SelectedIndex = 1
            Assert.True(move.Enabled)
            Assert.Equal({"Deed.pdf"}, Names(Member(form, "uxDocumentsTargetGridView")))
            ' CC-1002 is in the recent list but not in CCMASTER, so Move turns off and no archive
            ' is listed.
            recent.SelectedIndex = 2
            Assert.False(move.Enabled)
            Assert.Empty(Names(Member(form, "uxDocumentsTargetGridView")))
            ' Back to CC-1001, the file that names with no number go to.
            recent.SelectedIndex = 1

            ' Every listed document is selected.
            CType(Member(form, "uxDocumentsSourceGridView"), RadGridView).Rows.ToList().ForEach(Sub(r) r.IsSelected = True)
            Run(form, "uxMoveButton_Click")

            ' "<file>_<name>" goes to <file> (a "xerox_" prefix dropped), a name with no underscore to
            ' the picked file; a document of the same name is replaced; "xerox_Plat.png" names no file.
            Assert.Equal({"Deed.pdf", "Survey.jpg"}, Archived("North", "CC-1001"))
            ' The replacing Deed.pdf holds the imported file's text, not "old deed".
            Assert.Equal("CC-1001_Deed.pdf", File.ReadAllText($"{root}North/DATA/ARCHIVE DOCUMENTS/CC-1001/Deed.pdf"))
            Assert.Equal({"Scan.tif"}, Archived("North", "CC-1002"))
            ' Moved files leave both the import folder and the source grid.
            Assert.Equal({"xerox_Plat.png"}, Names(Member(form, "uxDocumentsSourceGridView")))
            Assert.Equal({"notes.zip", "xerox_Plat.png"}, Directory.GetFiles(import).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            ' The target grid is reloaded with the moved documents.
            Assert.Equal({"Deed.pdf", "Survey.jpg"}, Names(Member(form, "uxDocumentsTargetGridView")))
        End Using
    End Sub

    <Fact>
    Public Sub CopyToAnotherBranchKeepsTheSource()
        Using form As New MainForm
            Run(form, "MainForm_Load")
            ' Selecting South by its path reloads the recent files, and South has none.
            Answering(form, Sub() CType(Member(form, "uxBranchTargetDropDown"), RadDropDownList).SelectedValue = root & "South\")
            Assert.Equal({""}, CType(Member(form, "uxBranchRecentFilesDropDown"), RadDropDownList).Items.Select(Function(i) i.Text))

            Dim source = CType(Member(form, "uxDocumentsSourceGridView"), RadGridView)
            ' Only CC-1001_Deed.pdf is selected.
            source.Rows.ToList().ForEach(Sub(r) r.IsSelected = CType(r.DataBoundItem, welteTix.Documents).name = "CC-1001_Deed.pdf")
            Run(form, "uxCopyButton_Click")

            Assert.Equal({"Deed.pdf"}, Archived("South", "CC-1001"))
            ' A copy to South leaves North's archive untouched.
            Assert.Equal("old deed", File.ReadAllText($"{root}North/DATA/ARCHIVE DOCUMENTS/CC-1001/Deed.pdf"))
            ' A copy keeps the document in the source list.
            Assert.Contains("CC-1001_Deed.pdf", Names(source))
        End Using
    End Sub

    ''' <summary>Runs in the back end's domain (the viewer asks the back end for the client): Open on a document.</summary>
    Public Class ViewerJob
        Inherits MarshalByRefObject

        ''' <summary>The viewer's title and whether its e-mail button is on.</summary>
        Public Function Open(name As String) As String
            ' Each call builds, loads and disposes its own MainForm inside the back end's domain.
            Using form As New MainForm
                Run(form, "MainForm_Load")
                Dim source = CType(Member(form, "uxDocumentsSourceGridView"), RadGridView)
                source.Rows.ToList().ForEach(Sub(r) r.IsSelected = CType(r.DataBoundItem, welteTix.Documents).name = name)
                Run(form, "uxOpenDocument_Click")
                ' Exactly one viewer must be open after the click; it is disposed here.
                Using viewer = Application.OpenForms.OfType(Of welteTix.DocumentViewer)().Single()
                    ' Title and e-mail state are joined with | so a single string crosses the
                    ' domain boundary.
                    Return viewer.Text & "|" & viewer.DocEmail.Enabled
                End Using
            End Using
        End Function
    End Class

    <Fact>
    Public Sub OpenShowsTheDocumentInTheViewerWithoutEmail()
        ' A text file that only this test adds to the import folder.
        File.WriteAllText(import & "Letter.txt", "Dear Ann")
        Using backEnd As New BackEndDomain(5288)
            Assert.Equal("Letter.txt|False", backEnd.Job(Of ViewerJob)().Open("Letter.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub RenameKeepsTheExtensionAndRefusesATakenNameDeleteAsksFirst()
        Using form As New MainForm
            ' Show raises Load, and the timer answers any boxes the load opens.
            Answering(form, AddressOf form.Show)
            Dim source = CType(Member(form, "uxDocumentsSourceGridView"), RadGridView)
            ' The first rename gives Survey.jpg the base name Plat, keeping .jpg; the second tries
            ' to rename that result to a name already taken.
            For Each pair In {({"Survey.jpg", "Plat"}), ({"Plat.jpg", "CC-1001_Deed.pdf"})}
                source.CurrentRow = source.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).name = pair(0))
                Run(form, "uxRenameDocument_Click")
                ' The new name is typed without an extension.
                source.ActiveEditor.Value = pair(1)
                ' Ending the edit commits the rename; the box that a refused name shows is closed
                ' by the timer.
                Answering(form, Sub() source.EndEdit())
                ' Drops any edit left open by a refused rename.
                source.CancelEdit()
            Next
            ' Plat.jpg exists and CC-1001_Deed.pdf is still the original file, so the extension
            ' was kept and the taken name was refused.
            Assert.Equal({"CC-1001_Deed.pdf", "notes.zip", "Plat.jpg", "xerox_CC-1002_Scan.tif", "xerox_Plat.png"}, Directory.GetFiles(import).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase))
            ' The renamed file keeps the content of the file it was renamed from.
            Assert.Equal("Survey.jpg", File.ReadAllText(import & "Plat.jpg"))

            ' No keeps the file, and Yes deletes it.
            For Each answer In {"No", "Yes"}
                source.Rows.ToList().ForEach(Sub(r) r.IsSelected = False)
                source.CurrentRow = source.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).name = "Plat.jpg")
                source.CurrentRow.IsSelected = True
                Run(form, "uxDeleteDocument_Click", answer)
                ' The file still exists only after the No answer.
                Assert.Equal(answer = "No", File.Exists(import & "Plat.jpg"))
            Next
            ' The deleted file is gone from the grid as well.
            Assert.DoesNotContain("Plat.jpg", Names(source))
        End Using
    End Sub

End Class
