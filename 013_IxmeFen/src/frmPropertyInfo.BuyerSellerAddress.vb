' Keeps the buyer and seller addresses in step with the property address on the property form, and
' fills the property street and zip from a property report lookup. CheckBuyerSellerAddress loads
' the buyer/seller records through GetBSInfo and records in samePropAddress whether the property
' address matches the first buyer (1), the first seller (2) or neither (0). When the zip is about
' to change, checkAddress reads that flag, asks the user, sets updateBSAddress to the party whose
' address should follow, and can cancel the edit. The flag is cleared after an answer, so the
' prompt appears once per detected match.
Imports System.IO
Imports CALMENO.DAL
Imports CALMENO.COM
Imports CALMENO.BLL
Imports IxmeFen.HelperMethods
Imports CALMENO.DAL.EDMX
Imports Newtonsoft.Json
Imports System.ComponentModel

Partial Public Class frmPropertyInfo
    Inherits Telerik.WinControls.UI.RadForm

#Region "Variables"

#End Region

#Region "Custom Methods"
    ''' <summary>
    ''' Skipped while data is loading or before the zip control has a handle. The seller is tested
    ''' after the buyer, so when both match the flag ends as 2.
    ''' </summary>
    Private Sub CheckBuyerSellerAddress()
        If Not bLoadingData AndAlso txtZip.IsHandleCreated Then
            If prop IsNot Nothing Then
                Dim buyer As BSINFO
                Dim seller As BSINFO
                Dim propAddress As String
                Dim bsAddress As String
                samePropAddress = 0
                GetBSInfo()
                ' Only the record with BSORDER 1 for each flag is compared.
                buyer = FileInfo.Instance.BSINFO.Where(Function(i) i.BSORDER = 1 AndAlso i.BSFLAG = "B").FirstOrDefault()
                ' Dashes and underscores are stripped from the zip, and the zip is joined to the
                ' trimmed street with no separator. For example, "12 Main St " and "12345-6789"
                ' give "12 Main St123456789".
                propAddress = prop.PROPSTREET.Trim() & prop.PROPZIP.Replace("-", "").Replace("_", "")
                If buyer IsNot Nothing Then
                    bsAddress = buyer.BSSTREET.Trim() & buyer.BSZIP.Replace("-", "").Replace("_", "")
                    ' An empty buyer key never counts as a match, even when the property key is
                    ' also empty.
                    If Not String.IsNullOrEmpty(bsAddress) AndAlso String.Equals(propAddress, bsAddress, StringComparison.OrdinalIgnoreCase) Then
                        samePropAddress = 1
                    End If
                End If
                seller = FileInfo.Instance.BSINFO.Where(Function(i) i.BSORDER = 1 AndAlso i.BSFLAG = "S").FirstOrDefault()
                If seller IsNot Nothing Then
                    bsAddress = seller.BSSTREET.Trim() & seller.BSZIP.Replace("-", "").Replace("_", "")
                    If Not String.IsNullOrEmpty(bsAddress) AndAlso String.Equals(propAddress, bsAddress, StringComparison.OrdinalIgnoreCase) Then
                        samePropAddress = 2
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads from the database only when the shared list is null or empty, so an already filled
    ''' list is reused.
    ''' </summary>
    Private Sub GetBSInfo()
        If FileInfo.Instance.BSINFO Is Nothing OrElse FileInfo.Instance.BSINFO.Count = 0 Then
            FileInfo.Instance.BSINFO = New BsInfoBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)
        End If
    End Sub
    Private Sub txtZip_ValueChanging(sender As Object, e As CancelEventArgs) Handles txtZip.ValueChanging
        ' Cancelling leaves the zip at its previous value.
        e.Cancel = checkAddress()
    End Sub
    ''' <summary>
    ''' Returns True only when a prompt is shown and the user picks neither Yes nor No, for example
    ''' Cancel.
    ''' </summary>
    Private Function checkAddress() As Boolean
        Dim bCancel As Boolean = False
        If samePropAddress = 0 Then
            Return bCancel
        End If
        If samePropAddress = 1 Then
            ' The "[Buyer]" placeholder in changeMessage names the matched party.
            Select Case MsgBox(changeMessage.Replace("[Buyer]", "Buyer"), MsgBoxStyle.YesNoCancel, Me.Text)
                Case DialogResult.Yes
                    bCancel = False
                    ' Yes marks the buyer address to be updated with the property. Clearing the
                    ' flag stops a second prompt.
                    updateBSAddress = 1
                    samePropAddress = 0
                Case DialogResult.No
                    bCancel = False
                    updateBSAddress = 0
                    samePropAddress = 0
                Case Else
                    bCancel = True
            End Select
        ElseIf samePropAddress = 2 Then
            Select Case MsgBox(changeMessage.Replace("[Buyer]", "Seller"), MsgBoxStyle.YesNoCancel, Me.Text)
                Case DialogResult.Yes
                    bCancel = False
                    updateBSAddress = 2
                    samePropAddress = 0
                Case DialogResult.No
                    bCancel = False
                    updateBSAddress = 0
                    samePropAddress = 0
                Case Else
                    bCancel = True
            End Select
        End If

        Return bCancel
    End Function
#End Region
    ''' <summary>
    ''' Opens the report dialog for the current client and copies the chosen property into the
    ''' street and zip boxes. If nothing is chosen, both boxes are left unchanged.
    ''' </summary>
    Private Sub btnDarwin_Click(sender As Object, e As EventArgs) Handles btnDarwin.Click
        Dim frmDarwin As DarwinReport = New DarwinReport()
        Dim selProp As PropertyReport = Nothing
        Dim newStreet As String
        frmDarwin.ClientID = FileInfo.Instance.tblclient.ClientId
        frmDarwin.reportType = reportType.properties
        frmDarwin.ShowDialog()
        selProp = frmDarwin.selProperty
        frmDarwin.Dispose()
        If selProp IsNot Nothing Then
            ' The street is built from the parts that are present. For example, "123", "N",
            ' "Main", "St" and suite "4B" give "123 N Main St,4B". Parts are joined with spaces,
            ' and suite and floor are joined with commas.
            newStreet = ""
            If Not String.IsNullOrEmpty(selProp.streetNumber) Then
                newStreet = selProp.streetNumber.Trim
            End If
            If Not String.IsNullOrEmpty(selProp.streetDirection) Then
                newStreet = newStreet & " " & selProp.streetDirection.Trim
            End If
            If Not String.IsNullOrEmpty(selProp.streetName) Then
                newStreet = newStreet & " " & selProp.streetName.Trim
            End If
            If Not String.IsNullOrEmpty(selProp.streetDesignation) Then
                newStreet = newStreet & " " & selProp.streetDesignation.Trim
            End If
            If Not String.IsNullOrEmpty(selProp.streetSuffix) Then
                newStreet = newStreet & " " & selProp.streetSuffix.Trim
            End If
            If Not String.IsNullOrEmpty(selProp.suiteAptNumber) Then
                newStreet = newStreet & "," & selProp.suiteAptNumber.Trim
            End If
            If Not String.IsNullOrEmpty(selProp.buildingFloorNumber) Then
                newStreet = newStreet & "," & selProp.buildingFloorNumber.Trim
            End If
            txtStreet.Text = newStreet
            txtZip.Text = selProp.zip
        End If
    End Sub
End Class
