Imports welteTix.HelperFunctions
Imports welteTix.Extensions
Imports System.Web.Script.Serialization
Imports welteTix.Models.Credentials
Imports welteTix.Models.Orders
Imports welteTix.Models.AccountLookUps
Imports welteTix.Models
Imports welteTix.Constants
Imports Telerik.WinControls.UI
Imports welteTix.Models.Orders.NIS
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports CefSharp
Imports CefSharp.WinForms
Imports Telerik.WinControls.Enumerations
Imports System.ServiceModel
Imports MailBee
Imports Newtonsoft.Json

Partial Public Class MainForm
    Inherits Telerik.WinControls.UI.RadForm

#Region " Controls "

#End Region

#Region " Private Declarations "

#End Region

#Region " Public Variables "

#End Region

#Region " Events "

    ''' <summary>
    ''' Sends the lien-search order to the partner named in the button tooltip. It may authenticate
    ''' or change credentials first, then opens that partner's form or the generic e-mail form, and
    ''' closes this form.
    ''' </summary>
    Private Sub btnLienSearch_Click(sender As Object, e As EventArgs)
        Try
            Dim cmd = DirectCast(sender, CommandBarButton)
            ' DirectCast throws on a sender of any other type, and the Catch ends the handler
            ' silently. This check only catches a Nothing sender.
            If cmd Is Nothing Then Exit Sub
            Dim prtnr = cmd.ToolTipText
            Dim logo = TryCast(cmd.Tag, Image)

            Select Case prtnr
                Case "ProLienSearch", "PropLogix", "Integrity Lien Search", "ILS", "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch", "Exacta Lien Search", "Skyline Lien Search"

                    'Menu item "ProLienSearch" matches "PropLogix" 
                    If prtnr = "ProLienSearch" Then prtnr = "PropLogix"

                    'Authenticate credentials
                    _credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, prtnr)

                    ' A failed authentication in the first Select exits without a message and
                    ' without closing. The form stays visible because Opacity has not been changed
                    ' yet.
                    If _credsCollab Is Nothing Then Exit Sub
                    ' Only a Result of 0 counts as success here and in every check below.
                    If Not _credsCollab.Result = 0 Then Exit Sub

            End Select

            ' The first Select has already authenticated the listed partners and renamed
            ' "ProLienSearch" to "PropLogix", so this Select dispatches on the renamed value. A
            ' partner listed above but not matched here, such as "Exacta Lien Search", falls to
            ' Case Else with the credentials just obtained.
            Select Case prtnr
                Case "NetworkTransactionSolutions"
                    Using f = New LienSearchNTS
                        f.args = Args
                        f.creds = Creds
                        f.dbEngine = DbEngine
                        f.logo = logo
                        f.clientId = ClientId
                        f.ccMasterId = CcMasterId
                        f.docsInCloud = _docsInCloud
                        ' The main form is hidden rather than closed while the modal dialog runs.
                        ' It closes only after the dialog returns and is disposed, whatever the
                        ' dialog's outcome.
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub
                Case "PropLogix"
                    Using f = New PropLogixLienSearch
                        f.args = Args
                        f.logo = logo
                        f.partner = prtnr
                        f.creds = Creds
                        f.credsCollab = _credsCollab
                        f.dbEngine = DbEngine
                        f.ccMasterId = CcMasterId
                        f.clientId = ClientId
                        f.docsInCloud = _docsInCloud
                        f.PropLogixSelection = 0
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub
                Case "PDR", "Elite Property Research1"
                    'Authenticate credentials
                    'User may need to change or setup credentials.  HelperFunctions sends user to the Credentials Form when necessary.
                    _credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, prtnr)
                    ' Up to three tries: one authentication, then two changes. Each change call
                    ' receives the previous response, which may be Nothing. Only when all three
                    ' fail does the order form close.
                    If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then

                        'The user may have chosen to change the credentials rather than just re-enter them.
                        _credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, prtnr)
                        If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then

                            'It may be that the partner credentials are not set up correctly, so we will try again before allowing order to continue.
                            'This may happen if the partner credentials are not properly encrypted and username/passwords are not correct.
                            _credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, prtnr)
                            If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then
                                MessageBox.Show("There is still a problem with your credentials.")
                                'Order will be closed if credentials are not good yet.
                                Me.Close()
                                Exit Sub
                            End If
                        End If
                    End If

                    'New instance of form object
                    Using f = New LienSearch
                        'Set the form variables to pass to the form
                        f.args = Args
                        f.logo = logo
                        ' This passes the button's own tooltip text, not prtnr. For the partners
                        ' in this case the two are the same string.
                        f.partner = cmd.ToolTipText
                        f.creds = Creds
                        f.credsCollab = _credsCollab
                        f.dbEngine = DbEngine
                        f.ccMasterId = CcMasterId
                        f.clientId = ClientId
                        f.docsInCloud = _docsInCloud
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub
                ' Apart from "ClearChoice", these partners were authenticated in the first Select.
                ' "ClearChoice" gets whatever _credsCollab already holds.
                Case "ClearChoice", "Integrity Lien Search", "ILS", "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch"
                    'New instance of form object
                    Using f = New LienSearch
                        'Set the form variables to pass to the form
                        f.args = Args
                        f.logo = logo
                        f.partner = cmd.ToolTipText
                        f.creds = Creds
                        f.credsCollab = _credsCollab
                        f.dbEngine = DbEngine
                        f.ccMasterId = CcMasterId
                        f.clientId = ClientId
                        f.docsInCloud = _docsInCloud
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub
                Case "Skyline Lien Search"
                    'New instance of form object
                    Using f = New SkyLineLienSearch
                        'Set the form variables to pass to the form
                        f.args = Args
                        f.logo = logo
                        f.partner = cmd.ToolTipText
                        f.creds = Creds
                        f.credsCollab = _credsCollab
                        f.dbEngine = DbEngine
                        f.ccMasterId = CcMasterId
                        f.clientId = ClientId
                        f.docsInCloud = _docsInCloud
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub
                Case Else
                    'Basic email
                    Using f = New PartnerEmailForm
                        'Set the form variables to pass to the form
                        f.args = Args
                        f.section = SelectedSection
                        f.partner = prtnr
                        f.creds = Creds
                        ' _credsCollab is a field, so for a partner the first Select did not
                        ' authenticate, it still holds whatever an earlier click stored, or
                        ' Nothing.
                        f.credsCollab = _credsCollab
                        f.dbEngine = DbEngine
                        f.logo = logo
                        f.clientId = ClientId
                        f.ccMasterId = CcMasterId
                        f.docsInCloud = _docsInCloud
                        Me.Opacity = 0
                        f.ShowDialog()
                        ' The dialog's errorDesc must be read inside the Using block, before the
                        ' dialog is disposed.
                        ErrorDesc = f.errorDesc
                    End Using
                    Me.Close()

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            If Me.Opacity = 0 Then Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Sends the survey order to the partner named in the button tooltip. Partners without a
    ''' dedicated form, including those authenticated below, end in the generic e-mail form.
    ''' </summary>
    Private Sub btnSurvey_Click(sender As Object, e As EventArgs)
        Try
            Dim cmd = DirectCast(sender, CommandBarButton)
            If cmd Is Nothing Then Exit Sub
            Dim prtnr = cmd.ToolTipText
            Dim logo = TryCast(cmd.Tag, Image)

            Select Case prtnr
                Case "SurveyStars"
                    ' This partner gets no dialog; the order goes out through SendExactaOrder
                    ' before the form closes.
                    Me.Opacity = 0          'Make the main order form disappear
                    SendExactaOrder()       'Cue the email for the Survey
                    Me.Close()              'Close
                    Exit Sub
                Case "EliteSurvey1"
                    ' Credentials are checked under this name; the survey form knows the partner as
                    ' "EliteSurvey".
                    prtnr = "Elite Property Research"
                    'Authenticate credentials
                    _credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, prtnr)
                    If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then

                        'The user may have chosen to change the credentials rather than just re-enter them.
                        _credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, prtnr)
                        If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then

                            'It may be that the partner credentials are not set up correctly, so we will try again before allowing order to continue.
                            'This may happen if the partner credentials are not properly encrypted and username/passwords are not correct.
                            _credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, prtnr)
                            If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then
                                MessageBox.Show("There is still a problem with your credentials.")
                                'Order will be closed if credentials are not good yet.
                                Me.Close()
                                Exit Sub
                            End If
                        End If
                    End If

                    'New instance of form object
                    Using f = New EPRSurvey
                        'Set the form variables to pass to the form
                        f.args = Args
                        f.logo = logo
                        f.partner = "EliteSurvey"
                        f.creds = Creds
                        f.credsCollab = _credsCollab
                        f.dbEngine = DbEngine
                        f.ccMasterId = CcMasterId
                        f.clientId = ClientId
                        f.docsInCloud = _docsInCloud
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub
                Case "PropLogix"
                    'Authenticate collaboration credentials
                    Dim credsCollab1 As StoredCredentialResponse = AuthenticateCollaborationCredentials(ClientId, Creds, prtnr)

                    If credsCollab1 Is Nothing OrElse Not credsCollab1.Result = 0 Then
                        'The user may have chosen to change the credentials rather than just re-enter them.
                        credsCollab1 = ChangeCollaborationCredentials(ClientId, Creds, credsCollab1, prtnr)
                        If credsCollab1 Is Nothing OrElse Not credsCollab1.Result = 0 Then
                            'It may be that the partner credentials are not set up correctly, so we will try again before allowing order to continue.
                            'This may happen if the partner credentials are not properly encrypted and username/passwords are not correct.
                            credsCollab1 = ChangeCollaborationCredentials(ClientId, Creds, credsCollab1, prtnr)
                            If credsCollab1 Is Nothing OrElse Not credsCollab1.Result = 0 Then
                                MessageBox.Show("There is still a problem with your credentials.")
                                'Order will be closed if credentials are not good yet.
                                Me.Close()
                                Exit Sub
                            End If
                        End If
                    End If

                    'New instance of form object
                    Using f = New PropLogixSurvey
                        'Set the form variables to pass to the form
                        f.args = Args
                        f.partner = prtnr
                        f.creds = Creds
                        f.credsCollab = credsCollab1
                        f.logo = logo
                        f.dbEngine = DbEngine
                        f.clientId = ClientId
                        f.ccMasterId = CcMasterId
                        f.docsInCloud = _docsInCloud
                        Me.Opacity = 0
                        f.ShowDialog()
                    End Using
                    Me.Close()
                    Exit Sub

                ' These partners have no dedicated form. After a successful check they fall
                ' through to the basic e-mail form, which receives no credentials.
                Case "TargetSurvey", "ME Land"
                    '1. Authenticate collaboration credentials.
                    Dim credsCollab1 As StoredCredentialResponse = AuthenticateCollaborationCredentials(ClientId, Creds, prtnr)

                    If credsCollab1 Is Nothing OrElse Not credsCollab1.Result = 0 Then
                        'The user may have chosen to change the credentials rather than just re-enter them.
                        credsCollab1 = ChangeCollaborationCredentials(ClientId, Creds, credsCollab1, prtnr)
                        If credsCollab1 Is Nothing OrElse Not credsCollab1.Result = 0 Then
                            'It may be that the partner credentials are not set up correctly, so we will try again before allowing order to continue.
                            'This may happen if the partner credentials are not properly encrypted and username/passwords are not correct.
                            credsCollab1 = ChangeCollaborationCredentials(ClientId, Creds, credsCollab1, prtnr)
                            If credsCollab1 Is Nothing OrElse Not credsCollab1.Result = 0 Then
                                MessageBox.Show("There is still a problem with your credentials.")
                                'Order will be closed if credentials are not good yet.
                                Me.Close()
                                Exit Sub
                            End If
                        End If
                    End If
            End Select

            'Basic Email
            Using f = New PartnerEmailForm
                'Set the form variables to pass to the form
                f.args = Args
                f.section = SelectedSection
                f.partner = prtnr
                f.creds = Creds
                ' Credentials are never passed here, even after the check above succeeded.
                f.credsCollab = Nothing
                f.logo = logo
                f.dbEngine = DbEngine
                f.clientId = ClientId
                f.ccMasterId = CcMasterId
                f.docsInCloud = _docsInCloud
                Me.Opacity = 0
                f.ShowDialog()
                ErrorDesc = f.errorDesc
            End Using
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            If Me.Opacity = 0 Then Me.Close()

        End Try
    End Sub

    ''' <summary>
    ''' On a right-click, the clicked button is stored in the menu's Tag so the menu handlers know
    ''' which partner was chosen. The button is selected and focused before the menu is shown.
    ''' </summary>
    Private Sub btnTitleSearch_MouseDown(sender As Object, e As MouseEventArgs)
        'Change right click behavior of buttons
        If e.Button = MouseButtons.Right Then
            Dim cmd = DirectCast(sender, CommandBarButton)
            c.Tag = cmd
            cmd.Select()
            cmd.Focus()

            ' The cursor position is converted to the form's client coordinates, and the menu
            ' is shown relative to the form.
            c.Show(Me, Me.PointToClient(Cursor.Position))
        End If

    End Sub

#End Region

End Class
