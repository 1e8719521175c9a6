' Loads the form for one buyer or seller record and ties it to a closing file. With no master ID,
' the file-number dropdown and select button are shown and filled by GetFileNoByPropertyStreet.
' Otherwise the file number comes from the ccLink client and the local master record is read from
' it. Then either one buyer/seller row is loaded by sort order, or all rows of that type go to the
' grid, before LoadFieldValues runs.
Imports Telerik.WinControls.UI
Partial Public Class BuyerSellerImport
    Inherits RadForm

    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _docsinCloud As Boolean = False

    ''' <summary>
    ''' Filled by the ccLink client lookup and used as the key for every DAL read below.
    ''' </summary>
    Private _fileNo As String = String.Empty
    Private _ccMasterId As Long = 0
    ''' <summary>
    ''' Holds both buyers and sellers for the file; the grid gets only the subset matching the
    ''' player type.
    ''' </summary>
    Private _bsListAll As New List(Of ccLink.BSINFO)

    Public Sub New(buyersellerinfo As tblBuyerSellerInformationSheet, dbEngine As DbRoutines, creds As welteTix.Models.Credentials.LinkCredentials, dataPath As String, docsInCloud As Boolean)
        InitializeComponent()

        _buyersellerinfo = buyersellerinfo
        _dbEngine = dbEngine
        _dataPath = dataPath
        _docsinCloud = docsInCloud
        _creds = creds
    End Sub

    Private Sub BuyerSellerImport_Load(sender As Object, e As EventArgs) Handles Me.Load
        uxFileNumberLabel.Text = String.Empty

        ' Only the first character counts, and PlayerType must be non-empty for Substring(0, 1).
        If _buyersellerinfo.PlayerType.Substring(0, 1).ToUpper = "B" Then
            uxBuyerSellerLabel.Text = "Buyers"
        Else
            uxBuyerSellerLabel.Text = "Sellers"
        End If

        ' A null CCMasterID gives 0 here, so it takes the same dropdown path as an explicit zero.
        If _buyersellerinfo.CCMasterID.GetValueOrDefault() = 0 Then
            uxFileNumberDropDown.Visible = True
            uxSelectButton.Visible = True

            GetFileNoByPropertyStreet()
        Else
            uxFileNumberDropDown.Visible = False
            uxSelectButton.Visible = False
            uxFileNumberLabel.Location = uxFileNumberDropDown.Location

            _ccMasterId = _buyersellerinfo.CCMasterID.Value

            Using cc As New ccLink.TelteNexClient
                _fileNo = cc.GetFileNoByCCMasterIDAndClientID(_buyersellerinfo.CCMasterID.Value, _buyersellerinfo.ClientID)
            End Using

            _ccMaster = New CcMasterDAL(_dataPath, _dbEngine).GetRecord(_fileNo)

            ' Returning here skips LoadFieldValues after the form is closed.
            If _ccMaster Is Nothing Then
                MessageBox.Show("File Number: " & _fileNo & vbCrLf & vbCrLf & "This file does NOT exist in your currently selected branch.")
                Me.Close()
                Return
            Else
                uxFileNumberLabel.Text = "File Number: " & _fileNo & " (" & _ccMaster.TRACKNAME & ")"

                ' For example, PlayerType "Buyer" with sortOrder 2 fetches ("B", 2) only; a null
                ' or zero sortOrder lists all rows instead.
                If _buyersellerinfo.sortOrder IsNot Nothing AndAlso _buyersellerinfo.sortOrder > 0 Then
                    _bsInfo = New BsInfoDAL(_dataPath, _dbEngine).GetRecord(_fileNo, _buyersellerinfo.PlayerType.Substring(0, 1).ToUpper, _buyersellerinfo.sortOrder.Value)
                Else
                    LoadCurrentBuyersSellers()
                End If
            End If
        End If

        LoadFieldValues()
    End Sub

    Private Sub LoadCurrentBuyersSellers()
        _bsListAll = New BsInfoDAL(_dataPath, _dbEngine).GetRecord(_fileNo)
        Dim playerType As String = _buyersellerinfo.PlayerType.Substring(0, 1).ToUpper
        Dim bsList As List(Of ccLink.BSINFO) = _bsListAll.Where(Function(m) m.BSFLAG = playerType).ToList
        Dim currentGrid As New List(Of CurrentBuyersSellers)

        For Each bs As ccLink.BSINFO In bsList
            Dim item As New CurrentBuyersSellers

            ' Rows are pre-filtered to one flag, so a single branch applies per call.
            Select Case bs.BSFLAG
                Case "B"
                    item.TypeDescription = "Buyer " & bs.BSORDER.ToString
                Case "S"
                    item.TypeDescription = "Seller " & bs.BSORDER.ToString
            End Select

            item.Name = bs.BSNAME
            item.bsInfo = bs

            currentGrid.Add(item)
        Next

        uxBuyerSellerGrid.DataSource = currentGrid
        uxAddFileNoteButton.Enabled = True
    End Sub

End Class
