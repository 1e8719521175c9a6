' Each test gets a temporary copy of the sample company and drives the viewer's forms and panels
' through their private handlers by reflection. The tests then check what the forms show and what
' lands in the archive folder. The constructor copies the sample tree, adds three file records
' through the DBF layer and seeds the archive. It then fetches MainForm's default instance and
' gives it paths and options, so any panel reading that instance sees the same settings. Member
' and Run reach private controls and handlers, and Panel, ThreePagePicture and PicturePagesPrinted
' build state several tests share. Dispose disposes both forms and then deletes the temporary
' tree.
Imports System.Reflection
Imports ccViewer
Imports Telerik.WinControls.UI

''' <summary>
''' 011's jobs on a temporary copy of the sample company with file CC-1001 and its archive folder
''' (DATA\ARCHIVE DOCUMENTS\CC-1001: Deed.pdf, Notes.txt, Closing.eml): opening and searching files
''' from MainForm, the document panel's lists, rename, drop import and tabs, the email view and
''' Combine Documents. The panels read MainForm's default instance, as in the program.
''' </summary>
<Collection("Forms")>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder name for each test class instance keeps tests from seeing each other's files.
    ''' It ends in a backslash, so later paths are built by plain concatenation.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "cv-" & Guid.NewGuid().ToString("N")) & "\"
    Private ReadOnly archive As String = company & "DATA\ARCHIVE DOCUMENTS\CC-1001\"
    Private ReadOnly paths As welteTix.DataPaths
    ''' <summary>
    ''' Holds MainForm's default instance rather than a new form, because the panels read that
    ''' instance.
    ''' </summary>
    Private ReadOnly main As MainForm
    ''' <summary>
    ''' Stands in for the tab page a panel or view lives on; tests add their controls here and show
    ''' it.
    ''' </summary>
    Private ReadOnly host As New Form

    Public Sub New()
        ' The sample company lives in data\Company, one level above the test assembly's folder.
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(ViewerTests).Assembly.Location), "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            ' Cutting sample.Length + 1 characters drops the sample root and its separator, so a
            ' file at Company\DATA\x.dbf lands at company & "DATA\x.dbf".
            Dim target = company & f.Substring(sample.Length + 1)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' The codebase is opened on the copied DATA folder, the records are added, and
        ' FinishCodebase runs before the viewer reads the tables.
        Dim engine As New CALMENO.DAL.DBF.DbRoutines
        Assert.True(engine.InitializeCodebase(company & "DATA\"))
        Dim files As New CALMENO.DAL.DBF.CcMasterDAL(company & "DATA\", engine)
        ' Two numbers share the prefix CC-100 and one does not, which the search test relies on.
        For Each fileNo In {"CC-1001", "CC-1002", "AB-7"}
            ' Each record starts from the blank field values Initialize_Field_Values gives, keyed
            ' only by its file number; a failed add stops the fixture.
            Assert.True(files.AddRecord(files.Initialize_Field_Values(), fileNo))
        Next
        engine.FinishCodebase()

        paths = New welteTix.DataPaths(company)
        Directory.CreateDirectory(archive)
        ' Deed.pdf and Notes.txt are expected in the documents lists, and Closing.eml only in the
        ' emails list.
        File.WriteAllText(archive & "Deed.pdf", "%PDF-1.4")
        File.WriteAllText(archive & "Notes.txt", "Buyer called.")
        ' The message has a To, a Cc, a subject, a plain text body and one text part marked as an
        ' attachment named wire.txt, which the email view test saves.
        File.WriteAllText(archive & "Closing.eml", "From: ann@example.test" & vbCrLf & "To: bob@example.test" & vbCrLf & "Cc: carl@example.test" & vbCrLf &
            "Subject: Closing on Friday" & vbCrLf & "MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/mixed; boundary=""b1""" & vbCrLf & vbCrLf &
            "--b1" & vbCrLf & "Content-Type: text/plain" & vbCrLf & vbCrLf & "Set for Friday." & vbCrLf &
            "--b1" & vbCrLf & "Content-Type: text/plain; name=""wire.txt""" & vbCrLf & "Content-Disposition: attachment; filename=""wire.txt""" & vbCrLf & vbCrLf & "Wire instructions" & vbCrLf & "--b1--" & vbCrLf)

        ' My.MyProject.Forms is not public, so it is read by reflection; its MainForm property
        ' returns the project's default instance of the form.
        Dim forms = GetType(MainForm).Assembly.GetType("ccViewer.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        main = CType(forms.GetType().GetProperty("MainForm").GetValue(forms), MainForm)
        main.dataPaths = paths
        main.viewerOptions = New dalreZa.ViewerOptions
        main.personalOptions = New dalreZa.TelteNex
        host.Size = New Size(1200, 700)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Dispose()
        main.Dispose()
        ' The recursive delete also removes any files the tests added to the archive.
        Directory.Delete(company, True)
    End Sub

    ''' <summary>
    ''' Looks for a non-public instance field of that name first and falls back to a non-public
    ''' property; if neither exists, GetProperty gives Nothing and the GetValue call throws.
    ''' </summary>
    Private Shared Function Member(o As Object, name As String) As Object
        Dim f = o.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
        If f IsNot Nothing Then Return f.GetValue(o)
        Return o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(o)
    End Function

    ''' <summary>
    ''' Public or not, the method is called with args in order. Handlers get Nothing as sender, and
    ''' an exception inside them surfaces wrapped in a TargetInvocationException.
    ''' </summary>
    Private Shared Sub Run(o As Object, method As String, ParamArray args As Object())
        o.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(o, args)
    End Sub

    ''' <summary>
    ''' Gives each row's display text in row order; every row must be bound to a welteTix.Documents,
    ''' or the cast throws.
    ''' </summary>
    Private Shared Function Names(grid As RadGridView) As String()
        Return grid.Rows.Select(Function(r) CType(r.DataBoundItem, welteTix.Documents).DisplayText).ToArray()
    End Function

    ''' <summary>The document panel for CC-1001 (local archive), shown on a form as a tab shows it.</summary>
    Private Function Panel() As DocsPanelControl
        ' Each call docks a new panel for CC-1001 into the same host.
        Dim p As New DocsPanelControl("CC-1001", False, "C-1", 0, 0, paths, True, New dalreZa.Branches.Branch) With {.Dock = DockStyle.Fill}
        host.Controls.Add(p)
        host.Show()
        Return p
    End Function

    ''' <summary>
    ''' Selecting the same number twice must leave one tab. Its documents grid leaves out
    ''' Closing.eml, which shows in the emails grid only after LoadEmails, as "to: ", the address, "
    ''' - " and the subject.
    ''' </summary>
    <Fact>
    Public Sub OpeningAFileGivesItOneTabListingItsDocumentsAndEmailsApart()
        Run(main, "SelectFileNumber", "CC-1001")
        Run(main, "SelectFileNumber", "CC-1001")
        Dim pages = CType(Member(main, "uxMainPageView"), RadPageView).Pages
        Assert.Equal({"CC-1001"}, pages.Select(Function(p) p.Text))

        Dim docs = CType(pages(0).Controls(0), DocsPanelControl)
        ' Sorting makes the check independent of the grid's own row order.
        Assert.Equal({"Deed.pdf", "Notes.txt"}, Names(CType(Member(docs, "uxDocsGrid"), RadGridView)).OrderBy(Function(n) n))
        Run(docs, "LoadEmails")
        Assert.Equal({"to: bob@example.test - Closing on Friday"}, Names(CType(Member(docs, "uxEmailsGrid"), RadGridView)))
    End Sub

    <Fact>
    Public Sub ANumberTypedInLowerCaseAndEnteredOpensOneTab()
        ' The number is typed in lower case and entered with ChrW(13), the Enter key; the tab must
        ' still be titled CC-1002.
        CType(Member(main, "uxFileNumbers"), CommandBarDropDownList).Text = "cc-1002"
        Run(main, "uxFileNumbers_KeyPress", Nothing, New KeyPressEventArgs(ChrW(13)))
        Assert.Equal({"CC-1002"}, CType(Member(main, "uxMainPageView"), RadPageView).Pages.Select(Function(p) p.Text))
    End Sub

    <Fact>
    Public Sub SearchListsTheFilesThatStartWithTheTypedText()
        CType(Member(main, "uxFileNumbers"), CommandBarDropDownList).Text = "CC-100"
        Run(main, "uxSearchButton_Click", Nothing, EventArgs.Empty)
        ' FILENO is trimmed before comparing, so any trailing padding in the stored field does not
        ' affect the match.
        Dim found = CType(CType(Member(main, "RadGridView1"), RadGridView).DataSource, List(Of welteTix.ccLink.CCMASTER))
        Assert.Equal({"CC-1001", "CC-1002"}, found.Select(Function(m) m.FILENO.Trim).OrderBy(Function(n) n))
    End Sub

    <Fact>
    Public Sub RenamingADocumentMovesItsFileKeepingTheExtensionAndRefusesABadName()
        Dim grid = CType(Member(Panel(), "uxDocsGrid"), RadGridView)
        ' "a/b" is tried first and must be refused, leaving Notes.txt in place; "Memo" then
        ' renames the file to Memo.txt, with the extension kept. The row is found by either name,
        ' so the second pass finds it whichever name it has.
        For Each newName In {"a/b", "Memo"}
            grid.CurrentRow = grid.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).Name.StartsWith("Notes") OrElse CType(r.DataBoundItem, welteTix.Documents).Name.StartsWith("Memo"))
            Assert.True(grid.CurrentRow.Cells(0).BeginEdit())
            grid.ActiveEditor.Value = newName
            grid.EndEdit()
            grid.CancelEdit()
        Next
        ' The folder listing proves the file moved on disk; the next check proves the bound item's
        ' FullName followed it.
        Assert.Equal({"Closing.eml", "Deed.pdf", "Memo.txt"}, Directory.GetFiles(archive).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
        Assert.Contains(grid.Rows, Function(r) CType(r.DataBoundItem, welteTix.Documents).FullName = archive & "Memo.txt")
    End Sub

    <Fact>
    Public Sub AFileDroppedOnTheListIsCopiedIntoTheArchive()
        Dim p = Panel()
        Dim dropped = company & "Survey.txt"
        File.WriteAllText(dropped, "survey")
        ' The dropped file sits outside the archive, so a listing there proves a copy was made.
        Dim data As New DataObject(DataFormats.FileDrop, New String() {dropped})
        ' No keys held, drop point 0,0, copy both allowed and chosen.
        Run(p, "uxDocsGrid_DragDrop", Nothing, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal("survey", File.ReadAllText(archive & "Survey.txt"))
        Assert.Contains("Survey.txt", Names(CType(Member(p, "uxDocsGrid"), RadGridView)))
    End Sub

    <Fact>
    Public Sub OpenedDocumentsGetATabWithTheirViewerAndAreMarkedWhileItIsOpen()
        ' A real PNG is written so the image viewer can load it as a single image.
        Using picture As New Bitmap(4, 4), png = File.Create(archive & "Plat.png")
            picture.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim p = Panel()
        Dim grid = CType(Member(p, "uxDocsGrid"), RadGridView)
        grid.ClearSelection()
        For Each r In grid.Rows
            r.IsSelected = {"Notes.txt", "Plat.png"}.Contains(CType(r.DataBoundItem, welteTix.Documents).Name)
        Next
        ' Each selected document gets its own tab titled with its name; the PNG's tab holds the
        ' image Viewer as its first control.
        Run(p, "OpenSelectedDocuments", False)
        Dim viewer = CType(Member(p, "uxViewerPageView"), RadPageView)
        Assert.Equal({"Notes.txt", "Plat.png"}, viewer.Pages.Select(Function(page) page.Text).OrderBy(Function(n) n))
        Assert.Equal(1, CType(viewer.Pages.First(Function(page) page.Text = "Plat.png").Controls(0), DTI.ImageMan.Winforms.Viewer).Images.Count)
        Dim notes = CType(grid.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).Name = "Notes.txt").DataBoundItem, welteTix.Documents)
        ' While its tab exists, the document reads "Opened"; once the tab is removed it reads ""
        ' again.
        Assert.Equal("Opened", notes.Opened)

        viewer.Pages.Remove(viewer.Pages.First(Function(page) page.Text = "Notes.txt"))
        Assert.Equal("", notes.Opened)
    End Sub

    ''' <summary>Plat.png (4 x 2) opened in a tab, with two more pages added to its viewer.</summary>
    Private Function ThreePagePicture() As (p As DocsPanelControl, viewer As DTI.ImageMan.Winforms.Viewer)
        ' A 4 x 2 picture shows a quarter turn plainly, as 2 x 4.
        Using picture As New Bitmap(4, 2), png = File.Create(archive & "Plat.png")
            picture.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim p = Panel()
        Dim grid = CType(Member(p, "uxDocsGrid"), RadGridView)
        grid.ClearSelection()
        grid.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).Name = "Plat.png").IsSelected = True
        Run(p, "OpenSelectedDocuments", False)
        ' Relies on the tab just opened being the selected page.
        Dim viewer = CType(CType(Member(p, "uxViewerPageView"), RadPageView).SelectedPage.Controls(0), DTI.ImageMan.Winforms.Viewer)
        ' Two more 4 x 2 pages give three pages, at indexes 0 to 2.
        For i = 1 To 2
            Dim page As New Bitmap(4, 2)
            page.SetResolution(96, 96)
            viewer.Images.Add(New DTI.ImageMan.ImImage(page))
        Next
        Return (p, viewer)
    End Function

    <Fact>
    Public Sub RotateRightTurnsThePageBeingShown()
        Dim t = ThreePagePicture()
        Dim p = t.p, viewer = t.viewer
        ' Only the page at index 2, the one being shown, must turn; the first two stay 4 x 2.
        viewer.Images.CurrentImageIndex = 2
        Run(p, "uxDocRotateRight_Click", Nothing, EventArgs.Empty)
        Assert.Equal({"4x2", "4x2", "2x4"}, Enumerable.Range(0, 3).Select(Function(i) viewer.Images(i).Width & "x" & viewer.Images(i).Height))
    End Sub

    <Fact>
    Public Sub PrintingPicturePagesOneToThreePrintsThreePages()
        ' Asking for pages 1 to 3 of a three-page picture must print exactly three pages.
        Assert.Equal(3, PicturePagesPrinted(3))
    End Sub

    <Fact>
    Public Sub PrintingPicturePagesOneToFiveOfThreeEndsAfterTheThird()
        ' A range past the last page still ends after page 3.
        Assert.Equal(3, PicturePagesPrinted(5))
    End Sub

    ''' <summary>Pages printed from page 1 to toPage of the three-page picture, at most 10.</summary>
    Private Function PicturePagesPrinted(toPage As Integer) As Integer
        Dim t = ThreePagePicture()
        Dim p = t.p, viewer = t.viewer
        ' Printing starts from the first page, and the panel's private print fields are set as a
        ' print run would leave them.
        viewer.Images.CurrentImageIndex = 0
        SetMember(p, "_imagePrint", viewer)
        SetMember(p, "_printingMultiplePages", True)
        ' The range reaches the handler through PageSettings(range), not through a print dialog.
        Dim range As New Printing.PrinterSettings With {.FromPage = 1, .ToPage = toPage}
        Dim pages = 0
        Using sheet As New Bitmap(85, 110), g = Graphics.FromImage(sheet)
            Dim args As Printing.PrintPageEventArgs
            ' Each handler call prints one page and sets HasMorePages on its own args, so fresh
            ' args are made each round. The cap of 10 ends the loop if HasMorePages is never
            ' cleared. For toPage 5 on three pages: calls 1 and 2 leave HasMorePages set, call 3
            ' clears it, and 3 is returned.
            Do
                ' The bounds are 850 x 1100 hundredths of an inch, a letter sheet; drawing goes to
                ' a small bitmap because only the page count is checked.
                args = New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1100), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings(range))
                Run(p, "pDoc_PrintScaledPage", Nothing, args)
                pages += 1
            Loop While args.HasMorePages AndAlso pages < 10
        End Using
        Return pages
    End Function

    <Fact>
    Public Sub TheWindowShowsForABranchWithNoRecentFilesList()
        main.branchCurrent = New dalreZa.Branches.Branch
        ' Passes if MainForm_Shown runs without throwing for a Branch with no recent files list.
        Run(main, "MainForm_Shown", Nothing, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub ZoomingADocumentShowsTheZoomInTheBarsZoomBox()
        Dim p = Panel()
        Dim grid = CType(Member(p, "uxDocsGrid"), RadGridView)
        grid.ClearSelection()
        grid.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).Name = "Notes.txt").IsSelected = True
        Run(p, "OpenSelectedDocuments", False)
        ' One zoom out; the bar is the second control of the selected tab, and its first two
        ' controls must then read "1" and "67".
        Run(p, "uxDocZoomOutPage_Click", Nothing, EventArgs.Empty)
        Dim bar = CType(CType(Member(p, "uxViewerPageView"), RadPageView).SelectedPage.Controls(1), RadCommandBar)
        Assert.Equal({"1", "67"}, {bar.Controls(0).Text, bar.Controls(1).Text})
    End Sub

    <Fact>
    Public Sub TheEmailViewShowsTheMessageAndSavesAnAttachmentToTheFile()
        ' The properties are set before the view is shown. Each address is expected with "; "
        ' after it.
        Dim view As New EmailUserControl With {.DataPath = paths, .FileNo = "CC-1001", .EmailFile = archive & "Closing.eml", .Dock = DockStyle.Fill}
        host.Controls.Add(view)
        host.Show()
        Assert.Equal({"bob@example.test; ", "carl@example.test; ", "Closing on Friday"},
                     {"uxToAddress", "uxCcAddress", "uxSubject"}.Select(Function(n) CType(Member(view, n), Control).Text))
        Dim attachments = CType(Member(view, "uxAttachments"), RadListView)
        ' The first attachment is saved into the file's archive folder under its own name; Trim
        ' drops the trailing line break.
        attachments.SelectedItem = attachments.Items(0)
        Run(view, "uxSaveTelteNexMenu_Click", Nothing, EventArgs.Empty)
        Assert.Equal("Wire instructions", File.ReadAllText(archive & "wire.txt").Trim)
    End Sub

    <Fact>
    Public Sub CombineTakesTheChosenDocumentsInTheOrderSetAndGivesBackRemovedOnes()
        Using combine As New CombineDocumentsForm With {.DataPath = paths, .FileNo = "CC-1001"}
            combine.Show()
            Dim all = CType(Member(combine, "uxDocsAll"), RadGridView), chosen = CType(Member(combine, "uxDocsSelected"), RadGridView)
            ' The combine list leaves out Closing.eml, as the documents grid does.
            Assert.Equal({"Deed.pdf", "Notes.txt"}, Names(all).OrderBy(Function(n) n))
            For Each r In all.Rows : r.IsSelected = True : Next
            ' With every row selected, one command cell click must copy all of them into the
            ' chosen list in the same order and mark each as Opened.
            Run(combine, "uxDocsAll_CommandCellClick", Nothing, Nothing)
            Assert.Equal(Names(all), Names(chosen))
            Assert.All(all.Rows, Sub(r) Assert.NotEqual("", CType(r.DataBoundItem, welteTix.Documents).Opened))
            Assert.True(CType(Member(combine, "uxCombineButton"), RadButton).Enabled)

            ' Up on row 1 swaps it with row 0, so the document that was first ends at index 1.
            Dim first = Names(chosen)(0)
            chosen.Rows(1).IsSelected = True
            Run(combine, "uxUp_Click", Nothing, EventArgs.Empty)
            Assert.Equal(first, Names(chosen)(1))
            chosen.ClearSelection()
            chosen.Rows(0).IsSelected = True
            ' Removing row 0, the document just moved up, leaves only the first one chosen; its
            ' row in the full list is unmarked, so exactly one row reads "" again.
            Run(combine, "uxDocsSelected_CommandCellClick", Nothing, Nothing)
            Assert.Equal({first}, Names(chosen))
            Assert.Equal(1, all.Rows.Where(Function(r) CType(r.DataBoundItem, welteTix.Documents).Opened = "").Count())
        End Using
    End Sub

    <Fact>
    Public Sub CombineKeepsThePdfOfTheSameNameAsADocumentItConverts()
        ' A Notes.pdf already sits beside Notes.txt; converting Notes.txt for combining must not
        ' overwrite it.
        File.WriteAllText(archive & "Notes.pdf", "%PDF-1.4")
        ' This Windows Forms timer ticks on the UI thread while the modal dialog's message loop
        ' runs, so after 100 ms it closes every modal form open then.
        Using combine As New CombineDocumentsForm With {.DataPath = paths, .FileNo = "CC-1001"}, closer As New Timer With {.Interval = 100}
            combine.Show()
            Dim all = CType(Member(combine, "uxDocsAll"), RadGridView)
            all.Rows.First(Function(r) CType(r.DataBoundItem, welteTix.Documents).DisplayText = "Notes.txt").IsSelected = True
            Run(combine, "uxDocsAll_CommandCellClick", Nothing, Nothing)
            ' The save dialog, shown once Notes.txt is converted, is closed unanswered.
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
            closer.Start()
            Run(combine, "uxCombineButton_Click", Nothing, EventArgs.Empty)
        End Using
        ' The existing PDF must still hold its original contents.
        Assert.Equal("%PDF-1.4", File.ReadAllText(archive & "Notes.pdf"))
    End Sub
End Class
