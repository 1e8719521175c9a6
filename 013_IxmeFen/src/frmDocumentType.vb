' Loads the client's numeric ID and the list of document types from the web service when the form
' opens. It then gathers document names, either from the selected folder or from the last part of
' the selected file path. These names are matched against the client's saved configuration and
' shown in a grid, where the second column is a dropdown of the types. Each finished cell edit
' posts that one row back to the service. FolderSelected, FileSelected and DocumentClass must be
' set before the form loads.
Imports Newtonsoft.Json
Imports IxmeFen.Helper

Public Class frmDocumentType

    Public FolderSelected As String
    Public FileSelected As String
    Public DocumentClass As String
    Private docTypes As List(Of KeyValuePair(Of Integer, String))
    Private ClientID As Integer

    Private Sub frmDocumentType_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' ClientID is fetched first because the config request and every later save send it.
        ClientID = Convert.ToInt32(SendBrariZaWebRequest(WebMethods.GETMethod, "\client\getClientIDByClientNo?ClientNo=" & FileInfo.Instance.ClientNo, ""))
        docTypes = JsonConvert.DeserializeObject(Of List(Of KeyValuePair(Of Integer, String)))(SendBrariZaWebRequest(WebMethods.GETMethod, "\CCData\GetDocumentTypes", ""))
        'populate all documents in list with dropdown for their document type
        Dim docs As New List(Of String)
        ' A non-empty folder wins; otherwise FileSelected is used and must not be Nothing, or
        ' Split throws.
        If Not String.IsNullOrEmpty(FolderSelected) Then
            docs = Classes.Documents.GetDocumentNames(FolderSelected, DocumentClass)
        Else
            ' Only the last path segment is kept, e.g. "C:\docs\a.pdf" gives "a.pdf".
            Dim d() = FileSelected.Split("\")
            If d.Length > 0 Then

                docs.Add(d(d.Length - 1))
            End If
        End If

        Dim docConfig = JsonConvert.DeserializeObject(Of List(Of Tuple(Of Integer, String)))(SendBrariZaWebRequest(WebMethods.GETMethod, "CCData\GetDocumentConfig?ClientID=" & ClientID, ""))
        ' Left outer join on name: a document with no config entry gets lkpDocumentID 0, and a
        ' name with two entries yields two rows.
        Dim documentConfigList = (From d In docs
                                  Group Join o In docConfig On d Equals o.Item2 Into Group
                                  From f In Group.DefaultIfEmpty()
                                  Select New DocumentConfig With {.lkpDocumentID = If(f Is Nothing, 0, f.Item1), .documentName = d}).ToList()

        uxDocuments.DataSource = documentConfigList

        ' Column index 1 must be a combo column; it shows each type's Value and binds its Key.
        Dim columnDropdown = DirectCast(uxDocuments.Columns(1), Telerik.WinControls.UI.GridViewComboBoxColumn)
        columnDropdown.DataSource = docTypes
        columnDropdown.DisplayMember = "Value"
        columnDropdown.ValueMember = "Key"
    End Sub

    Private Sub uxDocuments_CellEndEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocuments.CellEndEdit
        Dim dataBoundItem = DirectCast(e.Row.DataBoundItem, DocumentConfig)
        Dim postData As New List(Of DocumentConfig)
        Dim returnStatus As Response

        ' Only the edited row is sent, wrapped in a one-item list.
        postData.Add(dataBoundItem)

        Dim postObject = New With {.ClientID = ClientID, .emailID = "", .docTypes = postData}

        returnStatus = JsonConvert.DeserializeObject(Of Response)(SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData\UpdateDocumentTypes", JsonConvert.SerializeObject(postObject)))

        If returnStatus.success = False Then
            MsgBox("Error saving data." & Environment.NewLine & returnStatus.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

End Class

''' <summary>
''' Pairs a document name with its type ID; the property names become the JSON field names when
''' posted.
''' </summary>
Public Class DocumentConfig

    Private _lkpDocID As Integer
    Public Property lkpDocumentID() As Integer
        Get
            Return _lkpDocID
        End Get
        Set(value As Integer)
            _lkpDocID = value
        End Set
    End Property

    Private _docName As String
    Public Property documentName() As String
        Get
            Return _docName
        End Get
        Set(value As String)
            _docName = value
        End Set
    End Property

End Class
