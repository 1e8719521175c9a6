' Looks up a file number for the buyer/seller import form and declares the data shapes used with
' that lookup. Pressing Enter in the file-number box or clicking Select trims the text into
' _fileNo and reads the matching master record. On a hit, it fetches the master id for the current
' client, shows the tracking name, enables file notes and reloads the grid through
' LoadCurrentBuyersSellers. On a miss, it clears the file number and id. Both handlers set the
' shared fields _fileNo, _ccMaster and _ccMasterId that later actions read. The remaining classes
' carry request, response and sheet data, and the sheet copies its base's non-public members by
' reflection.
Imports SKCLNET
Imports welteTix.ccLink
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data.Filtering
Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Json
Imports System.Runtime.Serialization
Imports System.Security.Cryptography
Imports dalreZa

Partial Public Class BuyerSellerImport
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxFileNumberDropDown_KeyDown(sender As Object, e As KeyEventArgs) Handles uxFileNumberDropDown.KeyDown

        ' Only Enter starts a lookup; other keys leave the grid and all state unchanged.
        If e.KeyCode <> Keys.Enter Then Return

        ' The grid is cleared first so rows from the previous file never remain beside a new
        ' entry, even a blank one.
        uxBuyerSellerGrid.DataSource = Nothing

        _fileNo = uxFileNumberDropDown.Text.Trim()

        uxFileNumberLabel.Text = String.Empty

        ' A blank entry skips the lookup and leaves _ccMasterId at whatever value it had before.
        If _fileNo <> String.Empty Then

            Dim ccMasterDal As New CcMasterDAL(_dataPath, _dbEngine)
            _ccMaster = ccMasterDal.GetRecord(_fileNo)

            If Not _ccMaster Is Nothing Then

                Using clsDal As New TelteNexClient()

                    ' The id comes from a separate TelteNexClient call keyed by both client id and
                    ' file number, not from the record just read; the client is disposed straight
                    ' after.
                    _ccMasterId = clsDal.GetCCMasterIdByClientIdAndFileNo(_buyersellerinfo.ClientID, _fileNo)

                End Using

                uxFileNumberLabel.Text = "(" + _ccMaster.TRACKNAME + ")"

                uxAddFileNoteButton.Enabled = True

                LoadCurrentBuyersSellers()

            Else

                uxFileNumberLabel.Text = "(Not on file)"

                uxAddFileNoteButton.Enabled = False

                ' Resetting these keeps later actions such as adding a file note from using a file
                ' that was not found.
                _fileNo = String.Empty
                _ccMasterId = 0

                uxBuyerSellerGrid.DataSource = Nothing

            End If

        End If

    End Sub

    Private Sub uxBuyerSellerGrid_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxBuyerSellerGrid.ViewCellFormatting

        If TypeOf e.CellElement Is GridHeaderCellElement Then

            e.CellElement.Font = New Font("Segoe UI", 10, FontStyle.Bold)

        Else

            e.CellElement.Font = New Font("Segoe UI", 10, FontStyle.Regular)

        End If

    End Sub

    Public Class CurrentBuyersSellers

        Public Property TypeDescription As String
        Public Property Name As String = String.Empty
        Public Property bsInfo As BSINFO = Nothing

    End Class

    ''' <summary>
    ''' Repeats the Enter-key lookup step for step, so a change to one handler needs the same change
    ''' in the other.
    ''' </summary>
    Private Sub uxSelectButton_Click(sender As Object, e As EventArgs) Handles uxSelectButton.Click

        uxBuyerSellerGrid.DataSource = Nothing

        _fileNo = uxFileNumberDropDown.Text.Trim()

        uxFileNumberLabel.Text = String.Empty

        If _fileNo <> String.Empty Then

            Dim ccMasterDal As New CcMasterDAL(_dataPath, _dbEngine)
            _ccMaster = ccMasterDal.GetRecord(_fileNo)

            If Not _ccMaster Is Nothing Then

                Using clsDal As New TelteNexClient()

                    _ccMasterId = clsDal.GetCCMasterIdByClientIdAndFileNo(_buyersellerinfo.ClientID, _fileNo)

                End Using

                uxFileNumberLabel.Text = "(" + _ccMaster.TRACKNAME + ")"

                uxAddFileNoteButton.Enabled = True

                LoadCurrentBuyersSellers()

            Else

                uxFileNumberLabel.Text = "(Not on file)"

                uxAddFileNoteButton.Enabled = False

                _fileNo = String.Empty
                _ccMasterId = 0

                uxBuyerSellerGrid.DataSource = Nothing

            End If

        End If

    End Sub

    Public Class FileByPropertyAddressRequest
        Public PropStreet As String
        Public propCity As String
        Public PropState As String
        Public propZip As String
        Public ClientID As Integer

    End Class

    ''' <summary>
    ''' Under DataContract, only members marked DataMember are serialized, so the files list is the
    ''' only member this class adds to the serialized form.
    ''' </summary>
    <DataContract>
    Public Class FileByPropertyAddressResponse
        Inherits Response
        <DataMember>
        Public files As List(Of FileByPropertyAddress)

    End Class

    <DataContract>
    Public Class FileByPropertyAddress
        <DataMember>
        Public ccMasterID As Long

        <DataMember>
        Public fileNo As String
        <DataMember>
        Public buyersellers As List(Of BuyerSeller)
        <DataMember>
        Public trackingName As String

    End Class

End Class

Public Class Root

    Public buyersellerInfo As BuyerSellerInformationSheet

End Class

Public Class BuyerSellerInformationSheet
    Inherits tblBuyerSellerInformationSheet

    <DataMember>
    Public Property fileno As String

    ''' <summary>
    ''' GetFields with NonPublic includes the private backing fields of auto-properties declared on
    ''' tblBuyerSellerInformationSheet, so those values carry over. Private members of its own base
    ''' types are not returned and are not copied.
    ''' </summary>
    Public Sub New(bsInfoSheet As tblBuyerSellerInformationSheet)
        ' Using reflection to copy all of the field and property values from bsInfoSheet
        Dim bsFields As FieldInfo() = GetType(tblBuyerSellerInformationSheet).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each field In bsFields
            field.SetValue(Me, field.GetValue(bsInfoSheet))
        Next

        Dim bsProperties As PropertyInfo() = GetType(tblBuyerSellerInformationSheet).GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic)
        ' Properties are copied after fields, so where a non-public property setter also writes a
        ' field, the property's value is the one that remains.
        For Each propInfo In bsProperties
            propInfo.SetValue(Me, propInfo.GetValue(bsInfoSheet))
        Next

    End Sub

End Class
