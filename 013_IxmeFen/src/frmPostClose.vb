' Builds two side-by-side columns of text boxes from the fields array, one for the lender's policy
' and one for the owner's, and copies values between those boxes and the policy objects by
' property name. On load each box is filled from FileInfo. On Save both policies are turned into
' model objects and every box is validated and copied onto them, lender first. Only after both
' pass are the two BLL saves run. A bad date keeps the dialog open with nothing written to the
' database.
Imports CALMENO.BLL

''' <summary>
''' The post-closing dialog StartProgram.PostClose opens (that caller loads the file's master,
''' lender and owner policies and properties into FileInfo first):
''' the lender's and the owner's policy number, issue date, recorded instrument, recording date,
''' book and page. Save writes both policies back through TILendersBLL/TIOwnersBLL and lists the
''' saved values in FileInfo.Instance.response.SaveValues; Cancel changes nothing.
''' </summary>
Public Class frmPostClose
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' fields and captions share indexes and must stay the same length. Each field name is read and
    ''' written as a property through CallByName, and a name ending in "DATE" is parsed as a
    ''' nullable date in Take.
    ''' </summary>
    Private ReadOnly fields As String() = {"POLICYNO", "ISSUEDATE", "INSTRNAME", "RECDATE", "BOOKNO", "PAGENO"}
    Private ReadOnly captions As String() = {"Policy number", "Issue date", "Instrument", "Recorded", "Book", "Page"}
    ''' <summary>
    ''' Both lists are filled in fields order by the constructor, so boxes(i) always holds
    ''' fields(i).
    ''' </summary>
    Private ReadOnly lenderBoxes As New List(Of Telerik.WinControls.UI.RadTextBox)
    Private ReadOnly ownerBoxes As New List(Of Telerik.WinControls.UI.RadTextBox)
    Friend WithEvents cmdSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton

    Public Sub New()
        Controls.Add(New Telerik.WinControls.UI.RadLabel With {.Text = "Lender's policy", .Location = New Point(120, 10)})
        Controls.Add(New Telerik.WinControls.UI.RadLabel With {.Text = "Owner's policy", .Location = New Point(330, 10)})
        ' Rows are 28 pixels apart, with boxes starting at y 36. With six fields the buttons land
        ' at 44 + 168 = 212 and the client height is 84 + 168 = 252.
        For i As Integer = 0 To fields.Length - 1
            Controls.Add(New Telerik.WinControls.UI.RadLabel With {.Text = captions(i), .Location = New Point(12, 38 + i * 28)})
            Dim lender As New Telerik.WinControls.UI.RadTextBox With {.Name = "txtLender" & fields(i), .Location = New Point(120, 36 + i * 28), .Size = New Size(200, 22)}
            Dim owner As New Telerik.WinControls.UI.RadTextBox With {.Name = "txtOwner" & fields(i), .Location = New Point(330, 36 + i * 28), .Size = New Size(200, 22)}
            lenderBoxes.Add(lender)
            ownerBoxes.Add(owner)
            Controls.Add(lender)
            Controls.Add(owner)
        Next
        cmdSave = New Telerik.WinControls.UI.RadButton With {.Text = "Save", .Location = New Point(370, 44 + fields.Length * 28), .Size = New Size(75, 26)}
        cmdCancel = New Telerik.WinControls.UI.RadButton With {.Text = "Cancel", .Location = New Point(455, 44 + fields.Length * 28), .Size = New Size(75, 26)}
        Controls.Add(cmdSave)
        Controls.Add(cmdCancel)
        ClientSize = New Size(544, 84 + fields.Length * 28)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        CancelButton = cmdCancel
        StartPosition = FormStartPosition.CenterParent
    End Sub

    Private Sub frmPostClose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Post Closing - " & FileInfo.Instance.CurrentFileNo
        Show(FileInfo.Instance.entTILenders, lenderBoxes)
        Show(FileInfo.Instance.entTIOwners, ownerBoxes)
    End Sub

    Private Overloads Sub Show(policy As Object, boxes As List(Of Telerik.WinControls.UI.RadTextBox))
        For i As Integer = 0 To fields.Length - 1
            ' A Nothing policy leaves every box empty. A field name that the policy's type lacks
            ' raises at run time.
            Dim value As Object = If(policy Is Nothing, Nothing, CallByName(policy, fields(i), CallType.Get))
            ' A non-null nullable date arrives boxed as a Date and is shown as month/day/year with
            ' two digits each. A null date stays Nothing and shows as empty.
            If TypeOf value Is Date Then value = CDate(value).ToString("MM/dd/yyyy")
            boxes(i).Text = If(value, String.Empty).ToString
        Next
    End Sub

    ''' <summary>
    ''' Copies the boxes onto the policy (blank dates stay empty) and returns False when a date
    ''' box holds no date.
    ''' </summary>
    Private Function Take(policy As Object, boxes As List(Of Telerik.WinControls.UI.RadTextBox)) As Boolean
        For i As Integer = 0 To fields.Length - 1
            Dim text As String = boxes(i).Text.Trim
            ' Dates are detected by the name suffix, so only ISSUEDATE and RECDATE are parsed.
            If fields(i).EndsWith("DATE") Then
                If text = String.Empty Then
                    CallByName(policy, fields(i), CallType.Let, New Date?)
                ElseIf IsDate(text) Then
                    CallByName(policy, fields(i), CallType.Let, New Date?(CDate(text)))
                Else
                    MsgBox(captions(i) & ": " & text & " is not a date.", MsgBoxStyle.Exclamation, Text)
                    ' The fields before this one are already set on the policy and listed in
                    ' SaveValues when the save stops here.
                    Return False
                End If
            Else
                CallByName(policy, fields(i), CallType.Let, text)
            End If
            ' SaveValues records the trimmed text as typed, not the parsed date.
            FileInfo.Instance.response.SaveValues.AddItem(fields(i) & "=" & text)
        Next
        Return True
    End Function

    ''' <summary>
    ''' The BLLs save their model types, so a policy read as the plain entity is copied into one.
    ''' </summary>
    Private Shared Function AsModel(Of T As New)(entity As Object) As T
        ' When the entity already is T, the same object is returned, so Take edits the policy held
        ' in FileInfo.
        If TypeOf entity Is T Then Return DirectCast(entity, T)
        Dim model As New T
        If entity IsNot Nothing Then
            For Each p In entity.GetType.GetProperties
                If p.CanRead AndAlso p.CanWrite Then p.SetValue(model, p.GetValue(entity))
            Next
        End If
        Return model
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Dim lender = AsModel(Of CALMENO.DAL.EDMX.Models.Tilender)(FileInfo.Instance.entTILenders)
        Dim owner = AsModel(Of CALMENO.DAL.EDMX.Models.TIOwner)(FileInfo.Instance.entTIOwners)
        If FileInfo.Instance.response Is Nothing Then FileInfo.Instance.response = New CALMENO.COM.Model.PostCloseResponse
        ' SaveValues is replaced on every click, so a retry after a date error starts a fresh
        ' list.
        FileInfo.Instance.response.SaveValues = New CALMENO.COM.Model.StringArray
        ' OrElse skips the owner column once the lender column fails.
        If Not Take(lender, lenderBoxes) OrElse Not Take(owner, ownerBoxes) Then Return
        Dim fileNo As String = FileInfo.Instance.CurrentFileNo
        ' And rather than AndAlso runs both saves even if the lender save fails. saved is True
        ' only when both succeed.
        Dim saved As Boolean = New TILendersBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(lender, fileNo) And
                               New TIOwnersBLL(dataPath.DatabasesPath, dbEngine).AddUpdateRecord(owner, fileNo)
        ' FileInfo takes the edited models even when saved is False. Closing follows either way,
        ' and the result is reported only through response.Success.
        FileInfo.Instance.entTILenders = lender
        FileInfo.Instance.entTIOwners = owner
        FileInfo.Instance.response.response = New CALMENO.COM.Model.Response With {.Success = saved}
        Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
