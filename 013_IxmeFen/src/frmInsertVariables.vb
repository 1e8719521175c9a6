' Lets the user pick a merge variable by group, choose a display format for it, preview the
' resulting bracketed token and paste it into a target TextControl. Load fills the group list and
' selects the first group, which fills the variable list, whose selection builds ddVar and the
' format list and then calls the format handler. That handler sets variableWithPicture, and
' ShowVariable renders it, running the merge when chkMerge is on. The handlers share variableName,
' ddVar and variableWithPicture, so each step relies on the one before it. Callers set
' l_txtTarget, bMergeVariables, groupClick and sCollectionIndex before showing the form.
Imports CALMENO.BLL
Imports CALMENO.COM.Model
Imports TXTextControl
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.DAL.EDMX

Public Class frmInsertVariables
    ''' <summary>
    ''' Load fills the lists only while this is False.
    ''' </summary>
    Dim bFormLoaded As Boolean
    ''' <summary>
    ''' Read once at Load to preset chkMerge, and only when a current file is open that is not a
    ''' base file.
    ''' </summary>
    Public bMergeVariables As Boolean
    ''' <summary>
    ''' Receives the pasted token and supplies the tab types, paragraph format and font for the
    ''' preview; Load puts in a blank TextControl when it is Nothing.
    ''' </summary>
    Public l_txtTarget As TXTextControl.TextControl
    ''' <summary>
    ''' Bracketed token such as "[NAME]" or "[NAME as UPPER]"; built by the format handler, shown by
    ''' ShowVariable and pasted by cmdPaste.
    ''' </summary>
    Private variableWithPicture As String
    ''' <summary>
    ''' Selected long name, rewritten to "first_index_second" when it contains exactly one
    ''' underscore.
    ''' </summary>
    Private variableName As String
    ''' <summary>
    ''' Record for the selected variable, looked up, built for a template, or left empty so its
    ''' properties can still be read.
    ''' </summary>
    Private ddVar As CALMENO.DAL.EDMX.VARIABLE
    ''' <summary>
    ''' When True the number prompt is skipped and the caller's sCollectionIndex is used as is.
    ''' </summary>
    Public groupClick As Boolean = False
    Public sCollectionIndex As String

    Private Sub frmInsertVariables_Load(sender As Object, e As EventArgs) Handles Me.Load
        If l_txtTarget Is Nothing Then l_txtTarget = New TXTextControl.TextControl

        If bFormLoaded = False Then

            lstGroups.Items.Clear()
            lstGroups.DisplayMember = "GROUPNAME"
            lstGroups.ValueMember = "GROUPNAME"

            ' A synthetic record whose only set field is GROUPNAME "User Variables" is appended,
            ' so that group sorts into the list with the stored groups.
            Dim dbrecords As List(Of CALMENO.DAL.EDMX.VARIABLE) = New CALMENO.BLL.VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecord()
            Dim usrVar As CALMENO.DAL.EDMX.VARIABLE = New CALMENO.DAL.EDMX.VARIABLE
            usrVar.GROUPNAME = "User Variables"
            dbrecords.Add(usrVar)

            lstGroups.DataSource = dbrecords.OrderBy(Function(i) i.GROUPNAME)
            ' Selecting the first group fills lstVariables through lstGroups_SelectedIndexChanged.
            lstGroups.SelectedIndex = 0

            ' With no current file the merge preview is unavailable; a base file also disables it
            ' and shows lblBaseFile.
            If FileInfo.Instance.CurrentFileNo = String.Empty Then
                chkMerge.Enabled = False
                chkMerge.Checked = False
            Else
                If FileInfo.Instance.ccMaster.BASEFILE = True Then
                    lblBaseFile.Visible = True
                    chkMerge.Enabled = False
                    chkMerge.Checked = False
                Else
                    chkMerge.Enabled = True
                    If bMergeVariables = True Then
                        chkMerge.Checked = True
                    Else
                        chkMerge.Checked = False
                    End If
                End If
            End If
            lstGroups.Focus()
        End If
    End Sub

    Private Sub lstGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGroups.SelectedIndexChanged
        ' Unbinds first so an earlier group's variables never remain when the new group yields
        ' nothing.
        lstVariables.DataSource = Nothing
        Dim dbrecords As List(Of CALMENO.DAL.EDMX.VARIABLE)

        If Not (lstGroups.SelectedItem Is Nothing) Then

            ' This group is matched after trimming and case-folding, and its rows come from
            ' User_VariablesBLL, shown by USERVAR.
            If lstGroups.SelectedItem.Text.Trim.ToUpper = "User Variables".ToUpper Then
                lstVariables.DisplayMember = "USERVAR"
                lstVariables.DataSource = New CALMENO.BLL.User_VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecord().OrderBy(Function(i) i.USERVAR)
            Else
                dbrecords = New CALMENO.BLL.VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecord(lstGroups.SelectedItem.Text)
                ' Matched exactly, case included; template names are added as extra rows to this
                ' group's variables.
                If lstGroups.SelectedItem.Text = "Recording Info Templates" Then
                    Dim dbTemplates As List(Of CALMENO.DAL.EDMX.Models.Templates) = New CALMENO.BLL.TemplateBLL(dataPath.TemplatesPath, dbEngine).GetRecord()
                    Dim lstExcluded As List(Of String) = New List(Of String)
                    lstExcluded.Add("DEEDTEMPLATE")
                    lstExcluded.Add("EXISTINGMORTGAGETEMP")
                    lstExcluded.Add("FEDERALTAXTEMPLATE")
                    lstExcluded.Add("JUDGMENTTEMPLATE")
                    lstExcluded.Add("MECHANICSTEMPLATE")
                    lstExcluded.Add("MUNICIPALTAXTEMPLATE")
                    lstExcluded.Add("OUTSALETEMPLATE")
                    lstExcluded.Add("PROPERTYASSESSMENTTE")
                    lstExcluded.Add("PROPERTYTAXTEMPLATE")
                    lstExcluded.Add("PROPERTYTEMPLATE")
                    lstExcluded.Add("SECUREDTRANSACTIONTE")
                    lstExcluded.Add("SUPERIORCOURTTEMPLAT")

                    ' Only the template name is upper-cased before the lookup, so "DeedTemplate"
                    ' is excluded just like "DEEDTEMPLATE".
                    Dim dbfilteredTemplates As List(Of CALMENO.DAL.EDMX.Models.Templates) = dbTemplates.Where(Function(i) Not lstExcluded.Contains(i.NAME.ToUpper())).ToList()


                    ' Each kept template becomes a VARIABLE with only LONGNAME set; the variable
                    ' handler rebuilds the full record when the long-name lookup finds nothing.
                    For Each tmplt As CALMENO.DAL.EDMX.Models.Templates In dbfilteredTemplates
                        Dim var As New CALMENO.DAL.EDMX.VARIABLE
                        var.LONGNAME = tmplt.NAME
                        dbrecords.Add(var)
                    Next
                End If


                lstVariables.DisplayMember = "LONGNAME"
                lstVariables.ValueMember = "LONGNAME"
                lstVariables.DataSource = dbrecords.OrderBy(Function(i) i.LONGNAME)
                lstVariables.SelectedIndex = 0
            End If

        End If

    End Sub

    Private Sub lstVariables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstVariables.SelectedIndexChanged
        Dim lstPicture As List(Of String)

        If Not (lstVariables.SelectedItem Is Nothing) Then
            ' Falls back to the template type for the name; if that is empty too, an empty
            ' VARIABLE is used so the later GROUPNAME, SUBFLDNAME and DATATYPE reads do not hit
            ' Nothing.
            ddVar = New CALMENO.BLL.VariablesBLL(dataPath.VariablesPath, dbEngine).GetRecordByLongName(lstVariables.SelectedItem.Text)
            'Check if ddVar came back empty and try to find the template code and build a Variable object

            If ddVar Is Nothing Then

                Dim recTypeByName As String = New CALMENO.BLL.TemplateBLL(dataPath.TemplatesPath, dbEngine).GetTypeByName(lstVariables.SelectedItem.Text)


                If Not String.IsNullOrEmpty(recTypeByName) Then
                    ' DATATYPE "M" gives the text formats, unless the type is one of the codes at
                    ' the SUBFLDNAME check, which offer only "-- None --".
                    ddVar = New CALMENO.DAL.EDMX.VARIABLE()
                    ddVar.SHORTNAME = "TEXT"
                    ddVar.SUBFLDNAME = recTypeByName
                    ddVar.LONGNAME = lstVariables.SelectedItem.Text
                    ddVar.GROUPNAME = "Recording Info Templates"
                    ddVar.DATANAME = "TEMPLATES"
                    ddVar.DATATYPE = "M"
                Else
                    ddVar = New CALMENO.DAL.EDMX.VARIABLE()
                End If

            End If

            variableName = lstVariables.SelectedItem.Text

            ' A name with exactly one underscore is a collection variable: "PARTY_NAME" with 3
            ' entered becomes "PARTY_3_NAME". Names with no underscore or several are used
            ' unchanged.
            Dim aVariable() As String = variableName.Split("_"c)
            Dim sNameFirstPart As String = String.Empty
            Dim sNameSecondPart As String = String.Empty

            If aVariable.Count = 2 Then
                sNameFirstPart = aVariable(0)
                sNameSecondPart = aVariable(1)

                Dim sColl As MergeDocumentVariables = New MergeDocumentVariables()
                If groupClick = False Then
                    sCollectionIndex = "1"
                    'Show the number selection Dialog
                    sCollectionIndex = sColl.CCInputBox(3, "Select by Number:", sCollectionIndex, ddVar.GROUPNAME)
                    ' Convert.ToInt32 raises an exception on non-numeric text; numbers outside 1
                    ' to 32768 become 1, so 0 or 40000 both give "1".
                    Dim iCollectionIndex As Integer = Convert.ToInt32(sCollectionIndex)

                    If iCollectionIndex <= 0 Then
                        iCollectionIndex = 1
                    End If

                    If iCollectionIndex > 32768 Then
                        iCollectionIndex = 1
                    End If
                    sCollectionIndex = iCollectionIndex.ToString
                End If
                'Generate a Full Collection Variable name
                variableName = sNameFirstPart & "_" & sCollectionIndex & "_" & sNameSecondPart

            End If


            'Next Check if the variable can be displayed based on the Sub Field Name and populate the lstPicture list
            lstPicture = New List(Of String)
            ' "-- None --" always comes first and yields the bare "[name]" token.
            lstPicture.Add("-- None --")

            'Check a special case for Exception&Requirements variables [EXRQ_XXX_DESC]
            If ddVar.GROUPNAME = "Exception & Requirements" Then
                lstPicture.Add("Numbered")
                lstPicture.Add("Lettered")
                lstPicture.Add("Roman")
                lstPictures.DataSource = lstPicture
                Exit Sub
            End If
            'Then check by Sub Field Name, or ShortName for non pictures
            Select Case ddVar.SUBFLDNAME
                ' Variables with these sub-field codes get "-- None --" only.
                Case "DEED", "EMTG", "JUDG", "OUTS", "TAXS", "ASES", "PROP"
                    lstPictures.DataSource = lstPicture
                    Exit Sub
            End Select
            ' These short names get text formats whatever their stored type; the change is made on
            ' ddVar itself.
            Select Case ddVar.SHORTNAME
                Case "ORDTAKENBY", "ORDMKTREP", "TITLEOPER", "CARDKEYMGR"
                    ddVar.DATATYPE = "C"
            End Select

            With lstPicture
                ' A DATATYPE not listed here leaves "-- None --" as the only choice.
                Select Case ddVar.DATATYPE
                    Case "C", "M", "R"
                        .Add("Formatted")
                        .Add("UPPER")
                        .Add("lower")
                        .Add("Multiline")
                        .Add("Check Box")
                    Case "D"
                        .Add("M/d/yy")
                        .Add("MM/dd/yy")
                        .Add("MM/dd/yyyy")
                        .Add("MMM d, yyyy")
                        .Add("MMM dd, yyyy")
                        .Add("MMMM d, yyyy")
                        .Add("MMMM dd, yyyy")
                        .Add("dddd, MMMM d, yyyy")
                        .Add("dddd, MMMM dd, yyyy")
                        .Add("MMMM")
                        .Add("dddd")
                        .Add("yyyy")
                        .Add("Month(Ordinal)")
                        .Add("Day(Ordinal)")
                        .Add("-- Custom --")
                    Case "N"
                        .Add("$###,###,##0.00")
                        .Add("$###,###,###.##")
                        .Add("###,###,##0")
                        .Add("###,###,###")
                        .Add("###,###,##0.00")
                        .Add("###,###,###.##")
                        .Add("WORDS")
                        .Add("-- Custom --")
                    Case "P"
                        .Add("##0 \%")
                        .Add("##0.###0 \%")
                        .Add("### \%")
                        .Add("###.#### \%")
                        .Add("-- Custom --")
                        .Add("WORDS")
                    Case "T"
                        .Add("hh:mm AMPM")
                        .Add("hh:mm:ss AMPM")
                        .Add("-- Custom --")
                End Select
            End With
            lstPictures.DataSource = lstPicture

            ' Calls the format handler directly so the token and preview follow the newly chosen
            ' variable.
            Call lstPictures_SelectedIndexChanged(lstPictures, New EventArgs())

        End If

    End Sub

    Private Sub lstPictures_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPictures.SelectedIndexChanged
        ' An index of -1 means nothing is selected, so the token and preview keep their previous
        ' values.
        If Not lstPictures.SelectedIndex = -1 Then

            Dim msg, sPicture As String

            Dim startCounter As String = ""

            Select Case lstPictures.SelectedItem.Text
                Case "-- None --"
                    variableWithPicture = "[" & variableName & "]"
                Case "Numbered", "Lettered", "Roman"
                    msg = "Start Noting with:"
                    Dim sInputBox As New MergeDocumentVariables
                    Select Case lstPictures.SelectedItem.Text
                        Case "Numbered"
                            startCounter = "1"
                            ' Defaults are "1", "a" and "i"; a blank reply gives the plain token,
                            ' and 5 for Numbered gives "[X as Numbered(5)]".
                            startCounter = Trim(sInputBox.CCInputBox(3, msg, startCounter, ddVar.GROUPNAME))
                        Case "Lettered"
                            startCounter = "a"
                            startCounter = Trim(sInputBox.CCInputBox(8, msg, startCounter, ddVar.GROUPNAME))
                        Case "Roman"
                            startCounter = "i"
                            startCounter = Trim(sInputBox.CCInputBox(8, msg, startCounter, ddVar.GROUPNAME))
                    End Select
                    If startCounter.Length = 0 Then
                        variableWithPicture = "[" & variableName & "]"
                    Else
                        variableWithPicture = "[" & variableName + " as " & lstPictures.SelectedItem.Text & "(" + startCounter + ")]"
                    End If
                Case "-- Custom --"
                    Dim sInputCustomBox As MergeDocumentVariables = New MergeDocumentVariables()
                    ' An empty custom format gives "[name]"; otherwise the text is used verbatim,
                    ' e.g. "[X as 0.00]".
                    sPicture = Trim(sInputCustomBox.CCInputBox(8, "Custom Format:", String.Empty, ddVar.GROUPNAME))
                    If sPicture.Length = 0 Then
                        variableWithPicture = "[" & variableName & "]"
                    Else
                        variableWithPicture = "[" & variableName + " as " + sPicture + "]"
                    End If
                Case Else
                    ' Any other entry is itself the format, e.g. "MM/dd/yyyy" gives "[X as
                    ' MM/dd/yyyy]".
                    variableWithPicture = "[" & variableName + " as " + lstPictures.SelectedItem.Text + "]"
            End Select

            ShowVariable()

        End If

    End Sub

    Private Sub ShowVariable()
        ' Clears the preview, then copies the target's tab types, paragraph format and font so the
        ' preview matches the target document.
        txtCtlInsertVariables.ResetContents()

        ' The paragraph format is taken from l_txtTarget. Load creates a new TextControl only
        ' when l_txtTarget was not set before Load.
        txtCtlInsertVariables.ParagraphFormat.TabPositions = New Integer(13) {}
        Dim l_TabTypes(13) As TabType

        l_TabTypes = l_txtTarget.ParagraphFormat.TabTypes
        txtCtlInsertVariables.ParagraphFormat.TabTypes = l_TabTypes

        With l_txtTarget
            txtCtlInsertVariables.ParagraphFormat = l_txtTarget.ParagraphFormat
            txtCtlInsertVariables.Font = .Font
        End With

        With txtCtlInsertVariables
            .Text = variableWithPicture
            .Selection.Length = -1
            .Selection.Start = 0
        End With

        ' Only with merge both enabled and checked is the preview passed to doc_Var.gv together
        ' with txtCtlMdiMain; otherwise it shows the raw token.
        If chkMerge.Enabled = True And chkMerge.Checked = True Then
            Dim doc_Var As MergeDocumentVariables = New MergeDocumentVariables
            doc_Var.gv(txtCtlInsertVariables, txtCtlMdiMain, False, String.Empty, 0)
        End If

    End Sub

    Private Sub chkMerge_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkMerge.ToggleStateChanged
        ' Rebuilds the preview from the current token so the merge state shows at once, then
        ' returns focus to the groups.
        ShowVariable()
        lstGroups.Focus()
    End Sub

    Private Sub cmdPaste_Click(sender As Object, e As EventArgs) Handles cmdPaste.Click
        ' Replaces the target's current selection with the token; setting DialogResult closes the
        ' dialog when it is shown modally.
        l_txtTarget.Selection.Text = variableWithPicture
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Closes without writing anything to the target.
        Me.Close()
    End Sub

End Class
