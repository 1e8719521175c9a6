Imports System.Reflection
Imports Telerik.WinControls.UI
Imports welteTix
Imports welteTix.Models.Credentials

''' <summary>
''' Plays the user of a CPL and jacket partner's form in an application domain whose config points at the
''' back end's stand-in (see CplJacketsPartnersTests): the credentials are saved as the credentials dialog
''' saves them, then ccData.StartCplJackets runs as 009's file screen calls it while a timer works through
''' the steps on the form it opens, reads its grids and answers every message box.
''' </summary>
Public Class PartnerJob
    Inherits MarshalByRefObject

    Private ReadOnly creds As New LinkCredentials With {.userName = "ann@example.com", .userPassword = "s3cret"}

    ''' <summary>What 009 passes as the client's documents being in the cloud.</summary>
    Public Property DocsInCloud As Boolean

    ''' <summary>
    ''' Mono's System.Web, first used in a domain other than the default one, puts its own (web)
    ''' configuration in place of the domain's config file, and the forms' settings are gone. It is
    ''' used once here and the domain's configuration put back, as a program's own domain keeps it.
    ''' </summary>
    Public Sub New()
        KeepDomainConfig()
    End Sub

    Public Shared Sub KeepDomainConfig()
        Dim configSystem = GetType(System.Configuration.ConfigurationManager).GetField("configSystem", BindingFlags.Static Or BindingFlags.NonPublic)
        Dim own = configSystem.GetValue(Nothing)
        System.Web.HttpUtility.UrlEncode("a b")
        configSystem.SetValue(Nothing, own)
    End Sub

    Public Sub SaveCredentials(partner As String, user As String, password As String, Optional key As String = "")
        Dim entered As New StoredCredentialResponse With {
            .Credential = New ccLink.tblCollaborationUserCredential With {.CollabUserName = user, .CollabPassword = password, .APIKey = key}}
        Assert.True(APIFunctions.SaveStoredCredentials(1, creds, entered, partner))
    End Sub

    Public Function CallRoute(route As String) As String
        Return APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, route)
    End Function

    ''' <summary>
    ''' Steps, each done once the one before it is: "click name" presses a button (checks a radio
    ''' button, turns a check box over) of the partner's form, "click Dialog.name" one of an open dialog
    ''' of that type; "cell grid column" clicks that command cell of the grid's first row shown; "type
    ''' Dialog.name text" fills a box; "pick list text" chooses a list's item; "wait name [n]" waits for
    ''' n rows (or items) in a grid or list; "see grid.Member text" waits until the rows' values read
    ''' text; "read grid.Member" gives the rows' values; "close" closes the form, again each tick while it stays
    ''' open (as a user closes again). Returns what was read, each message box ("box: text") and StartCplJackets'
    ''' result, once the file sync it started has ended.
    ''' </summary>
    Public Function Run(args As String(), partner As String, ParamArray steps As String()) As String()
        Dim seen As New List(Of String)
        Dim index = 0
        Dim started = DateTime.Now
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList()
                    seen.Add("box: " & BoxText(box))
                    box.Close()
                Next
                If index >= steps.Length Then Return
                If DateTime.Now - started > TimeSpan.FromSeconds(30) Then
                    seen.Add("timed out at " & steps(index))
                    index = steps.Length
                    For Each f In Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Reverse().ToList()
                        f.Close()
                    Next
                    Return
                End If
                Dim form = Application.OpenForms.Cast(Of System.Windows.Forms.Form)().FirstOrDefault(Function(f) Member(f, "uxOrdersGridView") IsNot Nothing AndAlso f.Visible)
                Dim parts = steps(index).Split({" "c}, 3)
                Dim target As Object = form
                If parts.Length > 1 Then
                    Dim names = parts(1).Split("."c)
                    If names.Length > 1 AndAlso parts(0) <> "read" AndAlso parts(0) <> "see" Then
                        target = Application.OpenForms.Cast(Of System.Windows.Forms.Form)().FirstOrDefault(Function(f) f.GetType().Name = names(0) AndAlso f.Visible)
                        names = {names(1)}
                    End If
                    If target IsNot Nothing Then target = Member(target, names(0))
                End If
                If target Is Nothing Then Return
                Select Case parts(0)
                    Case "wait"
                        Dim count = If(TypeOf target Is RadGridView, CType(target, RadGridView).Rows.Count, CType(target, RadDropDownList).Items.Count)
                        If count < If(parts.Length > 2, CInt(parts(2)), 1) Then Return
                        index += 1
                    Case "see"
                        If Values(target, parts(1)) <> If(parts.Length > 2, parts(2), "") Then Return
                        index += 1
                    Case "cell"
                        If Busy(form) Then Return
                        Dim view = CType(target, Control).Controls.OfType(Of DataGridView)().First()
                        Dim column = view.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Name = parts(2)).Index
                        ' A cell off the grid's width (the form is wider than the screen) is scrolled to and drawn first.
                        If Not view.Columns(column).Displayed Then
                            view.FirstDisplayedScrollingColumnIndex = column
                            Return
                        End If
                        index += 1
                        view.BeginInvoke(New Action(Sub() GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(view, {New DataGridViewCellEventArgs(column, 0)})))
                    Case "read"
                        index += 1
                        seen.Add(Values(target, parts(1)))
                    Case "click"
                        ' As a user waits for the form's lists: a click while a worker runs finds its later refresh skipped.
                        If form IsNot Nothing AndAlso Busy(form) Then Return
                        ' After this tick: the click may show a dialog, in which the timer goes on.
                        index += 1
                        Dim control = CType(target, Control)
                        control.BeginInvoke(New Action(Sub()
                                                           If TypeOf control Is RadRadioButton Then
                                                               CType(control, RadRadioButton).IsChecked = True
                                                           ElseIf TypeOf control Is RadCheckBox Then
                                                               CType(control, RadCheckBox).Checked = Not CType(control, RadCheckBox).Checked
                                                           Else
                                                               CType(control, RadButton).PerformClick()
                                                           End If
                                                       End Sub))
                    Case "type"
                        index += 1
                        CType(target, Control).Text = parts(2)
                    Case "pick"
                        index += 1
                        CType(target, RadDropDownList).SelectedIndex = CType(target, RadDropDownList).FindStringExact(parts(2))
                    Case "close"
                        form.Close()
                End Select
            End Sub
        timer.Start()
        Try
            seen.Add("result: " & New ccData().StartCplJackets(args, DocsInCloud, "Main", partner).ToString())
            If index < steps.Length AndAlso steps(index) = "close" Then index += 1 ' the form has closed: the guard is done
            SyncEnded()
        Finally
            timer.Stop()
        End Try
        Return seen.ToArray()
    End Function

    ''' <summary>Waits (a minute at most) for the file sync that a job's ccData started in the background: the domain is then unloaded with none running.</summary>
    Friend Shared Sub SyncEnded()
        Dim limit = Date.Now.AddSeconds(60)
        While DataSync.SyncinProgress AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>A grid's rows' values of the member ("grid.Member"), joined with commas.</summary>
    Private Shared Function Values(grid As Object, name As String) As String
        Dim member = name.Split("."c)(1)
        Return String.Join(",", CType(grid, RadGridView).Rows.Select(Function(r) CStr(CallByName(r.DataBoundItem, member, CallType.Get))))
    End Function

    ''' <summary>A form's control (a field or a property, public or not), else Nothing.</summary>
    Private Shared Function Member(owner As Object, name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim p = owner.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(owner)
        Dim f = owner.GetType().GetField(name, flags)
        Return If(f Is Nothing, Nothing, f.GetValue(owner))
    End Function

    ''' <summary>Whether one of the form's workers is running.</summary>
    Private Shared Function Busy(form As System.Windows.Forms.Form) As Boolean
        Return form.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
            Any(Function(f) f.FieldType Is GetType(ComponentModel.BackgroundWorker) AndAlso CType(f.GetValue(form), ComponentModel.BackgroundWorker)?.IsBusy)
    End Function

    ''' <summary>A message box's text, on one line.</summary>
    Friend Shared Function BoxText(box As System.Windows.Forms.Form) As String
        Dim text = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(text Is Nothing, box.Text, CStr(text.GetValue(box))).Replace(vbCr, "").Replace(vbLf, " ")
    End Function

End Class
