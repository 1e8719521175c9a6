' Opens the address-book picker as a modal dialog and returns the chosen card through a ByRef
' argument, with True for a pick and False for a cancel. The first overload also reads a control's
' tag as its starting value and writes the picked code and name back into the control.
Imports System.Windows.Forms
Imports CALMENO.DAL.EDMX


Public Class FormsHelper


    ''' <summary>
    ''' WhichControl is late-bound, so it must expose tag and text members at run time. On cancel,
    ''' SelectedCard and the control keep their old values.
    ''' </summary>
    Public Shared Function AddressBookSelector(ByRef WhichControl As Object,
                                                  ByVal iCardGroupIDSelector As AddressbookEnum,
                                                  ByRef SelectedCard As CALMENO.DAL.EDMX.CARD,
                                                  Optional ByRef iFilterCode As Int16 = -1) As Boolean
        On Error Resume Next

        'If iFilterCode = 0 it means we need to pick Cards with emails
        'If iFilterCode = 1 it means we need to pick Cards with Fax Numbers


        Using frmCard As frmAddressBookSelector = New frmAddressBookSelector()

            frmCard.GroupToClick = iCardGroupIDSelector

            ' Any code other than 0 or 1, including the default -1, sets neither requirement.
            Select Case iFilterCode
                Case 0
                    frmCard.EMailAddressReqd = True
                    frmCard.FaxNumberReqd = False
                Case 1
                    frmCard.EMailAddressReqd = False
                    frmCard.FaxNumberReqd = True
                Case Else
                    frmCard.EMailAddressReqd = False
                    frmCard.FaxNumberReqd = False
            End Select

            ' The control's current tag is passed to the dialog before it opens.
            frmCard.sTxtCode = WhichControl.tag

            frmCard.ShowDialog()

            If frmCard.CardCancel Then
                Return False
            End If

            SelectedCard = frmCard.SelectedCard

            ' The tag receives the card code and the text receives the card name, so the control
            ' shows the name while keeping the code.
            WhichControl.tag = frmCard.MCARDCODE
            WhichControl.text = frmCard.MCARDNAME
        End Using
        Return True

    End Function


    ''' <summary>
    ''' Uses the same dialog and filter rules without a bound control; only SelectedCard and the
    ''' return value carry the result.
    ''' </summary>
    Public Shared Function AddressBookSelector(ByVal iCardGroupIDSelector As AddressbookEnum,
                                                 ByRef SelectedCard As CALMENO.DAL.EDMX.CARD,
                                                 Optional ByRef iFilterCode As Int16 = -1) As Boolean
        On Error Resume Next

        Using frmCard As frmAddressBookSelector = New frmAddressBookSelector()

            frmCard.GroupToClick = iCardGroupIDSelector
            'If iFilterCode = 0 it means we need to pick Cards with emails
            'If iFilterCode = 1 it means we need to pick Cards with Fax Numbers


            Select Case iFilterCode
                Case 0
                    frmCard.EMailAddressReqd = True
                    frmCard.FaxNumberReqd = False
                Case 1
                    frmCard.EMailAddressReqd = False
                    frmCard.FaxNumberReqd = True
                Case Else
                    frmCard.EMailAddressReqd = False
                    frmCard.FaxNumberReqd = False
            End Select


            frmCard.ShowDialog()

            If frmCard.CardCancel Then
                Return False
            End If

            SelectedCard = frmCard.SelectedCard

            Return True
        End Using

    End Function


End Class
