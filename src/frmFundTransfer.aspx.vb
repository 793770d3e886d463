Imports System.Web.UI.WebControls
Imports Pelravia.WebLibrary
Imports Pelravia.Bank
Imports Pelravia.UserControls
Imports Pelravia.UserControls.MessageBox
Imports System.Text
Imports System.ServiceModel
Imports System.Web
Imports MelleLio.WsHelpDesk
Imports MelleLio.WsHelpDesk.Proxy
Imports System.Data

''' <summary>
''' Web page that drives four beneficiary flows, each chosen by a radio button: register, confirm
''' with OTP, delete, and pay. Each flow shows its own panel. Each step swaps the visible sub-panel,
''' and ValidateDetails decides which checks to run by looking at which panels are currently
''' visible. Every data call goes through a WCF proxy that is created per call and then closed.
''' </summary>
Public Class IntraBankTransfer
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Control fields are declared WithEvents so that the Handles clauses below can bind to their
    ''' events. ASP.NET fills each field from the markup control whose ID matches its name.
    ''' </summary>
    Protected WithEvents uxManageBeneficiary As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents uxConfirmBeneficiary As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents uxMakePayment As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents uxDeleteBeneficiary As Global.System.Web.UI.WebControls.RadioButton
    Protected WithEvents Tst As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Literal1 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxBeneficiaryName As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxLoanTypeLiteral As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxBeneficiaryAcNo As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxRegBenefeciary As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxCancelReg As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxManageBeneficiaryPanel As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents uxConfirmBeneficiaryGrid As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents Literal2 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxConfirmBenName As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Literal3 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxConfirmBenAccNo As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxConfirmBeneID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents uxConfirmBenificiary As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxCancelConfirm As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxConfirmDetails As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Literal4 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxConfirmOTP As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxResendConfirmOTP As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Literal5 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxConfirmBenLoginID As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxConFirmBenLogin As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Literal15 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxConFirmBenProfilePassword As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxConFirmBenProfile As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Literal6 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxConFirmBenPassord As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxConFirmBenTrPass As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents uxConfirmBenFinal As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxCancelBenFinal As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxConfirmTrPassword As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents uxConfirmBeneficiaryPanel As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Literal13 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentFromAccount As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents uxShowBalanceDet As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents uxClientBalance As Global.System.Web.UI.WebControls.Label
    Protected WithEvents uxHideBalanceDet As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents uxBalanceView As Global.System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Literal7 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentBenFiciaryList As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Literal14 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxAccountType As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Literal9 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentAmount As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Literal10 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentRemarks As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxPaymentNext As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxResetPayment As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxPaymentDetails As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Literal8 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentOTP As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxPaymentSendOTP As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Literal11 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentLoginID As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxPaymentTranLogin As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Literal12 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxPaymentPassword As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxPaymentTranPassword As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents uxPaymentFinal As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxPaymentCancel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxPaymentPasswordPanel As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents uxMakePaymentPanel As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents uxDeleteBeneficiaryGrid As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents Literal16 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxdeleteBeneficiaryName As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Literal17 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxdeleteBeneficiaryAccountNo As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Literal18 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxdeleteBeneficiaryStatus As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxDeleteConfirm As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxDeleteCancel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxDeleteBeneficiaryDetails As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Literal20 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxdeleteLoginID As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Tr1 As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents Literal19 As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents uxdeleteProfilePassword As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents uxdeleteProfilePasswordRow As Global.System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents uxDeleteBeneID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents uxDeleteFinal As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxdeleteFinalCancel As Global.System.Web.UI.WebControls.Button
    Protected WithEvents uxDeleteBeneficiaryConfirm As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents uxDeleteBeneficiaryPanel As Global.System.Web.UI.WebControls.Panel

    ''' <summary>
    ''' Recomputed from session state in Init on every request, because a page field does not
    ''' survive a postback. It decides whether the payment password step asks for the transaction
    ''' login and password.
    ''' </summary>
    Public IS_TRANPASSWORD_REQUIRED As Boolean = False

    Private Sub IntraBankTransfer_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' The session value's string form is compared with 0 through late-bound conversion, so "0"
        ' gives False and "1" gives True. The session must hold this key before the page
        ' initialises, because ToString is called on it directly.
        IS_TRANPASSWORD_REQUIRED = IIf(Session("IS_TRANPASSWORD_REQUIRED").ToString = 0, False, True)
        ' The account type list is refilled on every request, postbacks included, because it runs
        ' from Init.
        PopulateAccountTypeList()
        ' The confirmation goes on whichever button actually calls DeleteBeneficiary in this mode.
        ' With a profile password that is uxDeleteFinal, after the password step. Without one,
        ' uxDeleteConfirm deletes immediately.
        If SessionHelper.IsProfilePasswordRequired Then
            MessageBox.AddDeleteConfirmation(uxDeleteFinal)

        Else
            MessageBox.AddDeleteConfirmation(uxDeleteConfirm)
        End If

    End Sub

    ''' <summary>
    ''' Opens the registration panel. CloseAllPanels has already blanked the name and account
    ''' fields.
    ''' </summary>
    Private Sub uxManageBeneficiary_CheckedChanged(sender As Object, e As EventArgs) Handles uxManageBeneficiary.CheckedChanged
        Call CloseAllPanels()
        uxManageBeneficiaryPanel.Visible = True
    End Sub

    Private Sub uxConfirmBeneficiary_CheckedChanged(sender As Object, e As EventArgs) Handles uxConfirmBeneficiary.CheckedChanged
        Call CloseAllPanels()
        uxConfirmBeneficiaryPanel.Visible = True
        ' Resets the button caption so that the first click goes through the setup branch in
        ' uxResendConfirmOTP_Click, which reveals the OTP input. That branch runs only while the
        ' caption lacks "RESEND".
        uxResendConfirmOTP.Text = "Send OTP"
        LoabBeneficiary(True, 0)

    End Sub

    ''' <summary>
    ''' Also handles both delete-flow Cancel buttons, so cancelling from either step returns to a
    ''' freshly loaded grid with the details and confirm sub-panels hidden.
    ''' </summary>
    Private Sub uxDeleteBeneficiary_CheckedChanged(sender As Object, e As EventArgs) Handles uxDeleteBeneficiary.CheckedChanged, uxDeleteCancel.Click, uxdeleteFinalCancel.Click
        Call CloseAllPanels()
        uxDeleteBeneficiaryPanel.Visible = True
        uxDeleteBeneficiaryGrid.Visible = True
        uxDeleteBeneficiaryDetails.Visible = False
        uxDeleteBeneficiaryConfirm.Visible = False
        LoabBeneficiary(False, 0)
    End Sub

    Private Sub uxMakePayment_CheckedChanged(sender As Object, e As EventArgs) Handles uxMakePayment.CheckedChanged
        Call CloseAllPanels()
        uxMakePaymentPanel.Visible = True
        uxPaymentDetails.Visible = True
        ' Both dropdowns are refilled on every entry, so earlier selections are lost.
        ' ValidateDetails then sees the "Select" value -1 until the user picks again.
        GetClientAccount()
        LoabBeneficiary(False, 1)
    End Sub

#Region " Common Methods "

    ''' <summary>
    ''' Hides the master page's message board before each switch, so a message from the previous
    ''' flow does not linger. Only the registration text boxes are cleared here; the other flows
    ''' reset their own fields.
    ''' </summary>
    Private Sub CloseAllPanels()

        Me.Page.Master.FindControl("uxMessageBoardDiv").Visible = False
        uxBeneficiaryName.Text = String.Empty
        uxBeneficiaryAcNo.Text = String.Empty

        uxManageBeneficiaryPanel.Visible = False
        uxConfirmBeneficiaryPanel.Visible = False
        uxMakePaymentPanel.Visible = False
        uxDeleteBeneficiaryPanel.Visible = False

    End Sub

    ''' <summary>
    ''' When IsList is 0, the result binds to the confirm grid (IsForConfirmation True) or the
    ''' delete grid (False). Any other IsList value fills the payment beneficiary dropdown instead,
    ''' and the service is asked with 1 as the last argument. The fourth argument, 0, asks for the
    ''' whole list rather than one beneficiary ID.
    ''' </summary>
    Private Sub LoabBeneficiary(ByVal IsForConfirmation As Boolean, Optional ByVal IsList As Int16 = 0)
        Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
        Try
            Dim ds As DataSet
            ds = New DataSet

            If IsList = 0 Then
                ds = objFundTransfer.LoadBeneficiary(SessionHelper.User.UserId, False, IsForConfirmation, 0, 0)
                If IsForConfirmation Then
                    uxConfirmBeneficiaryGrid.Visible = True
                    uxConfirmDetails.Visible = False
                    uxConfirmTrPassword.Visible = False
                Else
                    uxDeleteBeneficiaryGrid.Visible = True
                    uxDeleteBeneficiaryDetails.Visible = False
                    uxDeleteBeneficiaryConfirm.Visible = False
                End If
                ' Both grids are emptied before rebinding, so a grid left over from the other mode
                ' never shows stale rows. This also means an empty result leaves the grids blank
                ' and not just hidden.
                uxConfirmBeneficiaryGrid.DataSource = Nothing
                uxConfirmBeneficiaryGrid.DataBind()

                uxDeleteBeneficiaryGrid.DataSource = Nothing
                uxDeleteBeneficiaryGrid.DataBind()

                ' A result with no tables and a table with no rows are treated the same way: the
                ' matching "No Beneficiary" message is shown.
                If ds.Tables.Count > 0 Then
                    If ds.Tables(0).Rows.Count > 0 Then
                        If IsForConfirmation Then
                            uxConfirmBeneficiaryGrid.DataSource = ds
                            uxConfirmBeneficiaryGrid.DataBind()
                        Else
                            uxDeleteBeneficiaryGrid.DataSource = ds
                            uxDeleteBeneficiaryGrid.DataBind()
                        End If

                    Else

                        If IsForConfirmation Then
                            MessageBox.Show("No Beneficiary for confirmation.", eMessageType.Information)
                        Else
                            MessageBox.Show("No Beneficiary for Deletion.", eMessageType.Information)
                        End If
                    End If
                Else

                    If IsForConfirmation Then
                        MessageBox.Show("No Beneficiary for confirmation.", eMessageType.Information)
                    Else
                        MessageBox.Show("No Beneficiary for Deletion.", eMessageType.Information)
                    End If
                End If
            Else
                ds = objFundTransfer.LoadBeneficiary(SessionHelper.User.UserId, False, IsForConfirmation, 0, 1)
                Me.uxPaymentBenFiciaryList.Items.Clear()
                ' The "Select" placeholder carries the value -1, which ValidateDetails tests to
                ' detect that no beneficiary was picked.
                Me.uxPaymentBenFiciaryList.Items.Insert(0, New ListItem("Select", -1))
                If ds.Tables.Count > 0 Then
                    If ds.Tables(0).Rows.Count > 0 Then
                        Me.uxPaymentBenFiciaryList.DataSource = ds.Tables(0)
                        ' The list shows BenAccNo. uxPaymentFinal_Click later takes the text
                        ' before the first "-" of this display text as the destination account
                        ' number.
                        Me.uxPaymentBenFiciaryList.DataTextField = "BenAccNo"
                        Me.uxPaymentBenFiciaryList.DataValueField = "ID"
                        Me.uxPaymentBenFiciaryList.DataBind()
                    End If
                End If
            End If

            ' Close is reached only on success. On any exception the Catch calls Abort instead,
            ' because closing a channel that has faulted would itself throw.
            objFundTransfer.Close()
        Catch ex As Exception
            objFundTransfer.Abort()
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Registration is a single service call after the name and account number pass the checks in
    ''' ValidateDetails.
    ''' </summary>
    Private Sub uxRegBenefeciary_Click(sender As Object, e As EventArgs) Handles uxRegBenefeciary.Click
        Try

            If Not ValidateDetails() Then
                Exit Sub
            End If

            Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
            Dim Status As String
            Status = objFundTransfer.RegisterBeneficiary(SessionHelper.User.UserId, False, uxBeneficiaryName.Text, uxBeneficiaryAcNo.Text, "")
            objFundTransfer.Close()
            ' The service returns a status string. A positive integer is the new beneficiary ID;
            ' for example, "125" gives the success message with [ 125 ] and clears the inputs. Any
            ' other text, such as an error description or "0", is thrown and shown as the error
            ' message.
            If IsNumeric(Status) AndAlso CInt(Status) > 0 Then
                MessageBox.Show(String.Format("Intra Bank Beneficiary registered successfully and your Beneficiary ID is [ {0} ]", Status.ToString()), eMessageType.Success)
                PageHelper.ResetControls(, uxBeneficiaryName, uxBeneficiaryAcNo)
            Else
                Throw New ApplicationException(Status)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try

    End Sub

    Protected Sub uxCancelReg_Click(sender As Object, e As EventArgs) Handles uxCancelReg.Click
        ' Cancelling simply re-runs the radio handler, which clears the inputs through
        ' CloseAllPanels and keeps the registration panel open.
        uxManageBeneficiary_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs the checks for every panel that is visible, in order, and returns False at the first
    ''' failure after showing a message. One function therefore serves every step of every flow.
    ''' Callers must set panel visibility correctly before calling, because that visibility is the
    ''' only thing that selects the rules.
    ''' </summary>
    Private Function ValidateDetails() As Boolean
        Try
            Me.Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            If uxManageBeneficiaryPanel.Visible Then
                If uxBeneficiaryName.Text = String.Empty Then
                    MessageBox.Show("Enter Beneficiary Name.", eMessageType.Information)
                    Return False
                End If
                If uxBeneficiaryAcNo.Text = String.Empty Then
                    MessageBox.Show("Enter Beneficiary Account No.", eMessageType.Information)
                    Return False
                End If
            End If
            If uxConfirmDetails.Visible = True Then

            End If
            ' The OTP is checked with mode 6, the same mode SendOTP(6) uses for beneficiary
            ' confirmation. The profile password is passed through and may be empty when the
            ' session does not require one.
            If uxConfirmTrPassword.Visible Then
                If uxConfirmOTP.Text = String.Empty Then
                    MessageBox.Show("Please Enter OTP for confirmation", eMessageType.Information)
                    Return False
                End If
                If SessionHelper.IsProfilePasswordRequired AndAlso uxConFirmBenProfilePassword.Text = String.Empty Then
                    MessageBox.Show("Please Enter Profile password for confirmation", eMessageType.Information)
                    Return False
                End If
                If Not BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, uxConfirmOTP.Text, 6, uxConFirmBenProfilePassword.Text, "", Request, SessionHelper.LoggedInUserId, Session.SessionID) Then
                    Return False
                End If

            End If

            If uxPaymentDetails.Visible Then
                ' SelectedValue is a string compared with the integer -1, so the "Select"
                ' placeholder fails this check and any real account ID passes.
                If uxPaymentFromAccount.SelectedValue = -1 Then
                    MessageBox.Show("Please select Account for transfer.", eMessageType.Information)
                    Return False
                End If
                If uxPaymentBenFiciaryList.SelectedValue = -1 Then
                    MessageBox.Show("Please select beneficiary for Payment.", eMessageType.Information)
                    Return False
                End If
                ' Amount and remarks are only checked for being non-empty here. The amount text is
                ' sent to Transfer as typed.
                If uxPaymentAmount.Text = String.Empty Then
                    MessageBox.Show("Please Enter Amount for Payment.", eMessageType.Information)
                    Return False
                End If
                If uxPaymentRemarks.Text = String.Empty Then
                    MessageBox.Show("Please Enter Remarks for Payment.", eMessageType.Information)
                    Return False
                End If

            End If

            ' Payment OTPs use mode 7, matching SendOTP(7) in uxPaymentSendOTP_Click. The
            ' transaction password is required only when IS_TRANPASSWORD_REQUIRED is set, but it
            ' is passed to ValidateOTP either way.
            If uxPaymentPasswordPanel.Visible Then
                If uxPaymentOTP.Text = String.Empty Then
                    MessageBox.Show("Please Enter OTP for Payment.", eMessageType.Information)
                    Return False
                End If
                If IS_TRANPASSWORD_REQUIRED Then
                    If uxPaymentPassword.Text = String.Empty Then
                        MessageBox.Show("Please Enter transaction password for Payment.", eMessageType.Information)
                        Return False
                    End If
                End If
                If Not BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, uxPaymentOTP.Text, 7, "", uxPaymentPassword.Text, Request, SessionHelper.LoggedInUserId, Session.SessionID) Then
                    Return False
                End If

            End If

            ' The delete details step checks the profile password only when the session requires
            ' one. Otherwise no extra check applies.
            If uxDeleteBeneficiaryDetails.Visible Then
                If SessionHelper.IsProfilePasswordRequired Then
                    If uxConFirmBenProfilePassword.Text = String.Empty Then
                        MessageBox.Show("Please Enter Profile password for delete benefeciary", eMessageType.Information)
                        Return False
                    End If


                    If Not BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, "", 0, uxdeleteProfilePassword.Text, SessionHelper.LoggedInUserId, Request, SessionHelper.LoggedInUserId, Session.SessionID) Then
                        Return False
                    End If
                End If
            End If

            Return True

        Catch ex As Exception
            ' Any exception is rewrapped with the same message, so callers' Catch blocks show the
            ' original text as an error.
            Throw New ApplicationException(ex.Message)
        End Try
    End Function

#End Region

#Region " Confirm Beneficiary Methods "

    ''' <summary>
    ''' The grid does not keep its data between postbacks, so it is re-fetched after the page index
    ''' changes.
    ''' </summary>
    Private Sub uxConfirmBeneficiaryGrid_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles uxConfirmBeneficiaryGrid.PageIndexChanging
        uxConfirmBeneficiaryGrid.PageIndex = e.NewPageIndex
        LoabBeneficiary(True, 0)
    End Sub

    Private Sub uxConfirmBeneficiaryGrid_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles uxConfirmBeneficiaryGrid.RowCommand
        ' The row's CommandArgument carries the beneficiary ID. It is converted to Integer when
        ' passed.
        LoadDetailsToConfirm(e.CommandArgument)
    End Sub

    ''' <summary>
    ''' Switches from the grid to the detail view and fetches the single beneficiary by ID from the
    ''' pending-confirmation list. The ID is kept in a hidden field for the final step. If no row
    ''' comes back, the text boxes keep whatever they held before.
    ''' </summary>
    Private Sub LoadDetailsToConfirm(ByVal BeneID As Integer)
        uxConfirmBeneficiaryGrid.Visible = False
        uxConfirmDetails.Visible = True
        uxConfirmTrPassword.Visible = False


        Dim ds As DataSet
        Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
        ds = New DataSet

        ds = objFundTransfer.LoadBeneficiary(SessionHelper.User.UserId, False, True, BeneID, 0)
        objFundTransfer.Close()

        If ds.Tables.Count > 0 Then
            If ds.Tables(0).Rows.Count > 0 Then
                uxConfirmBenName.Text = ds.Tables(0).Rows(0).Item("BenName")
                uxConfirmBenAccNo.Text = ds.Tables(0).Rows(0).Item("BenAccNo")
                uxConfirmBeneID.Value = BeneID
            End If
        End If


    End Sub

    ''' <summary>
    ''' Sends the mode 6 OTP through the resend handler, so the button caption and row visibility
    ''' are set up the same way. It then moves from the details step to the OTP/password step with
    ''' an empty OTP box and the current login name filled in.
    ''' </summary>
    Private Sub uxConfirmBenificiary_Click(sender As Object, e As EventArgs) Handles uxConfirmBenificiary.Click
        Try
            Call uxResendConfirmOTP_Click(Nothing, Nothing)
            uxConfirmDetails.Visible = False
            uxConfirmTrPassword.Visible = True
            uxConfirmOTP.Text = String.Empty
            Dim tr As String
            Dim AuthObj As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient

            tr = SessionHelper.User.LoginName

            uxConfirmBenLoginID.Text = tr

            uxConFirmBenPassord.Text = ""

        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Both cancel buttons in the confirm flow rebuild the whole confirm panel from the grid step.
    ''' </summary>
    Private Sub uxCancelConfirm_Click(sender As Object, e As EventArgs) Handles uxCancelConfirm.Click, uxCancelBenFinal.Click
        uxConfirmBeneficiary_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each click sends a new mode 6 OTP and empties the OTP box. The setup inside the If runs only
    ''' on the first click, while the caption does not yet contain "RESEND". Changing the caption to
    ''' "Resend OTP" makes later clicks skip it.
    ''' </summary>
    Private Sub uxResendConfirmOTP_Click(sender As Object, e As EventArgs) Handles uxResendConfirmOTP.Click

        SendOTP(6)
        uxConfirmOTP.Text = String.Empty

        If Not UCase(uxResendConfirmOTP.Text).Contains("RESEND") Then
            uxResendConfirmOTP.Text = "Resend OTP"
            uxConfirmOTP.Enabled = True
            ' The profile password row appears only when the session requires one. The login and
            ' transaction password rows are always hidden in this flow.
            If SessionHelper.IsProfilePasswordRequired Then
                uxConFirmBenProfile.Visible = True
            Else
                uxConFirmBenProfile.Visible = False
            End If
            uxConFirmBenLogin.Visible = False
            uxConFirmBenTrPass.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ValidateDetails runs first; with uxConfirmTrPassword visible, it checks the OTP and profile
    ''' password. The beneficiary ID then comes back from the browser in the hidden field, so it is
    ''' re-checked against this user's pending list before ConfirmBeneficiary is called.
    ''' </summary>
    Private Sub uxConfirmBenFinal_Click(sender As Object, e As EventArgs) Handles uxConfirmBenFinal.Click
        Try
            If Not ValidateDetails() Then
                Exit Sub
            End If

            If Not IsOwnBeneficiary(uxConfirmBeneID.Value, True) Then
                MessageBox.Show("Invalid Beneficiary.", eMessageType.Information)
                Exit Sub
            End If

            Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
            Dim Status = objFundTransfer.ConfirmBeneficiary(uxConfirmBeneID.Value, 6)
            objFundTransfer.Close()
            ' A status of "0" means success: the flow returns to a reloaded grid and shows the
            ' message. Any other status text is thrown and shown as the error.
            If Status = "0" Then
                uxConfirmBeneficiary_CheckedChanged(Nothing, Nothing)
                MessageBox.Show(String.Format("Intra Bank Beneficiary confirmed successfully."), eMessageType.Success)
            Else
                Throw New ApplicationException(Status)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try
    End Sub

#End Region

#Region " Delete Beneficiary Methods "

    Private Sub uxDeleteBeneficiaryGrid_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles uxDeleteBeneficiaryGrid.RowCommand
        Try

            ' CommandArgument is the beneficiary ID of the clicked row. Failures while loading it
            ' are shown, not thrown.
            LoadDetailsToDelete(e.CommandArgument)
        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The button caption tells the user what the next click does. "Confirm" leads to the profile
    ''' password step when one is required; "Delete" removes the beneficiary at once, matching the
    ''' two branches of uxDeleteConfirm_Click.
    ''' </summary>
    Private Sub LoadDetailsToDelete(ByVal BeneID As Integer)
        uxDeleteBeneficiaryGrid.Visible = False
        uxDeleteBeneficiaryDetails.Visible = True
        If SessionHelper.IsProfilePasswordRequired Then
            uxDeleteConfirm.Text = "Confirm"
        Else
            uxDeleteConfirm.Text = "Delete"
        End If
        Dim ds As DataSet
        Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
        ds = New DataSet

        ' The third argument is False, so the lookup uses the non-confirmation list that the
        ' delete grid was bound from.
        ds = objFundTransfer.LoadBeneficiary(SessionHelper.User.UserId, False, False, BeneID, 0)
        objFundTransfer.Close()

        If ds.Tables.Count > 0 Then
            If ds.Tables(0).Rows.Count > 0 Then
                uxdeleteBeneficiaryName.Text = ds.Tables(0).Rows(0).Item("BenName")
                uxdeleteBeneficiaryAccountNo.Text = ds.Tables(0).Rows(0).Item("BenAccNo")
                uxdeleteBeneficiaryStatus.Text = ds.Tables(0).Rows(0).Item("Status")
                uxDeleteBeneID.Value = BeneID
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the service finds this ID among the current user's beneficiaries in
    ''' the chosen list. Text that does not parse, or a value of 0 or below, returns False without a
    ''' service call. For example, "abc" and "0" give False, while "42" queries ID 42 and gives True
    ''' if a row comes back.
    ''' </summary>
    Private Function IsOwnBeneficiary(ByVal BeneID As String, ByVal IsForConfirmation As Boolean) As Boolean
        Dim id As Integer
        If Not Integer.TryParse(BeneID, id) OrElse id <= 0 Then Return False
        Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
        Dim ds As DataSet = objFundTransfer.LoadBeneficiary(SessionHelper.User.UserId, False, IsForConfirmation, id, 0)
        objFundTransfer.Close()
        Return ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0
    End Function

    Private Sub uxDeleteBeneficiaryGrid_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles uxDeleteBeneficiaryGrid.PageIndexChanging
        ' The grid is re-fetched after paging, as in the confirm grid.
        uxDeleteBeneficiaryGrid.PageIndex = e.NewPageIndex
        LoabBeneficiary(False, 0)
    End Sub

#End Region

#Region " Payment Methods "

    Private Sub uxPaymentSendOTP_Click(sender As Object, e As EventArgs) Handles uxPaymentSendOTP.Click

        ' Mode 7 is the payment OTP, which ValidateDetails checks with the same mode. The first
        ' click flips the caption and enables the OTP box; later clicks only resend.
        SendOTP(7)

        If Not UCase(uxPaymentSendOTP.Text).Contains("RESEND") Then
            uxPaymentSendOTP.Text = "Resend OTP"
            uxPaymentOTP.Enabled = True
        End If
    End Sub

    Private Sub uxResetPayment_Click(sender As Object, e As EventArgs) Handles uxResetPayment.Click
        ' Reset rebuilds the payment panel, reloading both dropdowns and clearing the selections.
        uxMakePayment_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub uxPaymentNext_Click(sender As Object, e As EventArgs) Handles uxPaymentNext.Click
        Try
            ' At this point only uxPaymentDetails is visible among the payment panels, so only
            ' account, beneficiary, amount and remarks are checked.
            If Not ValidateDetails() Then Exit Sub

            uxPaymentSendOTP_Click(Nothing, Nothing)


            uxPaymentDetails.Visible = False
            uxPaymentPasswordPanel.Visible = True
            ' The login and transaction password rows are shown only when the session flag
            ' requires a transaction password, matching the check in ValidateDetails.
            If IS_TRANPASSWORD_REQUIRED Then
                uxPaymentTranLogin.Visible = True
                uxPaymentTranPassword.Visible = True
            Else
                uxPaymentTranLogin.Visible = False
                uxPaymentTranPassword.Visible = False
            End If
            Dim tmp As String
            Dim AuthObj As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
            tmp = SessionHelper.User.LoginName
            uxPaymentLoginID.Text = tmp


        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the details step and clears the login and password. The entered amount, remarks
    ''' and OTP text stay as they were.
    ''' </summary>
    Private Sub uxPaymentCancel_Click(sender As Object, e As EventArgs) Handles uxPaymentCancel.Click
        uxPaymentDetails.Visible = True
        uxPaymentLoginID.Text = String.Empty
        uxPaymentPassword.Text = String.Empty

        uxPaymentPasswordPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the source account dropdown with the user's accounts, keeping only rows whose
    ''' AccountTypeCode is 78 or 79. Clear followed by Merge replaces the table's rows with the
    ''' filtered copy while keeping its schema.
    ''' </summary>
    Public Sub GetClientAccount()

        Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
        Dim ds = objFundTransfer.GetHdAccountsAndMenus(SessionHelper.User.UserId, Session("ParentLoginId"))
        objFundTransfer.Close()

        Me.uxPaymentFromAccount.Items.Clear()
        Me.uxPaymentFromAccount.Items.Insert(0, New ListItem("Select", -1))

        If ds.Tables("Account").Rows.Count > 0 Then
            ' CopyToDataTable throws InvalidOperationException when no row matches the filter.
            ' That exception is not caught in this method.
            Dim dt = ds.Tables("Account").Select("AccountTypeCode = 78 OR AccountTypeCode = 79").CopyToDataTable
            ds.Tables("Account").Clear()
            ds.Tables("Account").Merge(dt)
            dt.Dispose()

            Me.uxPaymentFromAccount.DataSource = ds.Tables("Account")
            ' The display text begins with the account number followed by "-".
            ' uxPaymentFinal_Click relies on that when it splits the text to get the source
            ' account.
            Me.uxPaymentFromAccount.DataTextField = "AccountNumberWithHead"
            Me.uxPaymentFromAccount.DataValueField = "AccountId"
            Me.uxPaymentFromAccount.DataBind()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Errors are shown rather than thrown, so callers go on to switch panels even when sending the
    ''' OTP failed.
    ''' </summary>
    Private Sub SendOTP(ByVal Mode As Int32)
        Try
            Dim msg = BizGlobalModule.SendOTP(SessionHelper.LoggedInClientId, Mode, 0)
            MessageBox.Show(msg, eMessageType.Information)

        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a loginInfo XML string from the request's server variables and asks the
    ''' authentication service to check the user's transaction password. Any row returned means
    ''' success. result is an Integer holding 0 or 1 and converts to False or True on return. Any
    ''' exception gives False.
    ''' </summary>
    Private Function ValidateTranPassword(ByVal UserName As String, ByVal Pwd As String) As Boolean
        Dim xmlResult As New System.Text.StringBuilder, ds As New DataSet, dt As DataTable, result As Integer = False, list As List(Of String)
        Try
            Dim LoginInfo As New System.Text.StringBuilder

            'appending http header 
            LoginInfo.Append("<loginInfo>")
            LoginInfo.AppendFormat("<{0}>{1}</{0}>", "Mac", "")
            'code added to send client information to webservice(These information will be passed to conext object) 
            list = New List(Of String)
            ' These three variables are left out of the XML. Every other variable with a non-empty
            ' value is appended as an element named after the variable.
            list.AddRange(New String() {"ALL_RAW", "ALL_HTTP", "HTTP_ACCEPT"})
            For serverIndex As Integer = 0 To Request.ServerVariables.AllKeys.GetUpperBound(0)

                If Not list.Contains(Request.ServerVariables.AllKeys(serverIndex)) Then

                    If Not String.IsNullOrEmpty(Request.ServerVariables(serverIndex)) AndAlso Not String.IsNullOrEmpty(Request.ServerVariables(serverIndex)) Then
                        LoginInfo.AppendFormat("<{0}>{1}</{0}>", Request.ServerVariables.AllKeys(serverIndex), Request.ServerVariables(serverIndex))
                    End If

                End If

            Next
            list = Nothing
            LoginInfo.Append("</loginInfo>")

            dt = New DataTable("AuthTable")
            ds = New DataSet

            Dim objAuth As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
            ds = objAuth.AuthenticateTranPwd(UserName.Trim(), Pwd.Trim(), Session.SessionID, LoginInfo.ToString, 1)
            objAuth.Close()

            ' Only the row count matters; the contents of the returned table are not read.
            If ds.Tables(0).Rows.Count > 0 Then
                result = 1
            End If

        Catch ex As Exception
            result = False
        End Try
        Return result
    End Function

    ''' <summary>
    ''' ValidateDetails runs again here. With uxPaymentPasswordPanel visible, this is the step that
    ''' checks the mode 7 OTP and, if required, the transaction password. The payment fields are not
    ''' re-checked, because uxPaymentDetails is hidden at this point.
    ''' </summary>
    Private Sub uxPaymentFinal_Click(sender As Object, e As EventArgs) Handles uxPaymentFinal.Click
        Try


            If Not ValidateDetails() Then
                Exit Sub
            End If

            Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
            ' Account numbers are the part of each dropdown's display text before the first "-".
            ' For example, "00123-Savings" sends "00123". Transfer returns the reference used for
            ' the slip and the success message.
            Dim ref = objFundTransfer.Transfer(uxPaymentFromAccount.SelectedItem.Text.Split("-"c)(0), uxPaymentBenFiciaryList.SelectedItem.Text.Split("-"c)(0), uxPaymentAmount.Text, uxPaymentRemarks.Text, 1)
            objFundTransfer.Close()

            Dim objAppSettings As New MelleLio.WsHelpDesk.Proxy.AppGlobalClient
            Dim str As New StringBuilder

            ' The notification request is a pipe-delimited list of "@p_Name : value |" pairs. Pass
            ' mode 4 is sent together with the client, the amount, and both account numbers.
            str.AppendFormat("@p_PassMode : {0} |", 4)
            str.AppendFormat("@p_ClientID : {0} |", SessionHelper.LoggedInClientId)
            str.AppendFormat("@p_Amount : {0} |", uxPaymentAmount.Text.ToString)
            str.AppendFormat("@p_FromAcNo : {0} |", uxPaymentFromAccount.SelectedItem.Text.Split("-"c)(0).ToString)
            str.AppendFormat("@p_ToAcNo : {0} |", uxPaymentBenFiciaryList.SelectedItem.Text.Split("-"c)(0).ToString)
            objAppSettings.SendMail_SMS(str.ToString)
            objAppSettings.Close()

            ' The returned reference is converted to Int32 here for the slip lookup.
            TransferReport(ref, 0)

            ' Order matters here. The payment panel is reloaded first, then the cancel handler
            ' hides the password step and clears the login and password fields.
            uxMakePayment_CheckedChanged(Nothing, Nothing)
            uxPaymentCancel_Click(Nothing, Nothing)

            MessageBox.Show("Fund transferred successfully. Ref # " + ref.ToString(), eMessageType.Success)

        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the balance of the chosen source account. The accounts are fetched again, and the
    ''' table is narrowed to the row whose AccountId equals the selected value.
    ''' </summary>
    Private Sub uxPaymentFromAccount_SelectedIndexChanged(sender As Object, e As EventArgs) Handles uxPaymentFromAccount.SelectedIndexChanged

        Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
        Dim ds = objFundTransfer.GetHdAccountsAndMenus(SessionHelper.User.UserId, Session("ParentLoginId"))
        objFundTransfer.Close()

        ' The And operator evaluates both sides. Picking the "Select" placeholder (-1) hides the
        ' balance cell and clears its text.
        If ds.Tables("Account").Rows.Count > 0 And uxPaymentFromAccount.SelectedValue <> -1 Then


            Dim dt = ds.Tables("Account").Select("AccountId = " + uxPaymentFromAccount.SelectedValue).CopyToDataTable
            ds.Tables("Account").Clear()
            ds.Tables("Account").Merge(dt)
            dt.Dispose()

            ' After the filter, the table holds only the selected account, so row 0 is that
            ' account's balance.
            uxClientBalance.Text = ds.Tables("Account").Rows(0)("Balance")
            uxBalanceView.Visible = True
        Else
            uxBalanceView.Visible = False
            uxClientBalance.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' The balance label is only shown or hidden here. Its text comes from
    ''' uxPaymentFromAccount_SelectedIndexChanged.
    ''' </summary>
    Private Sub uxShowBalanceDet_Click(sender As Object, e As EventArgs) Handles uxShowBalanceDet.Click
        uxClientBalance.Visible = True
        uxHideBalanceDet.Visible = True
        uxShowBalanceDet.Visible = False

    End Sub

    Private Sub uxHideBalanceDet_Click(sender As Object, e As EventArgs) Handles uxHideBalanceDet.Click
        uxClientBalance.Visible = False
        uxHideBalanceDet.Visible = False
        uxShowBalanceDet.Visible = True
    End Sub

    ''' <summary>
    ''' Fills the account type dropdown with a "Select" item valued -1, followed by the service's
    ''' Description/VAlue pairs. It runs during Init on every request.
    ''' </summary>
    Private Sub PopulateAccountTypeList()
        Dim objAppSettings As New MelleLio.WsHelpDesk.Proxy.AppGlobalClient
        Dim ds = objAppSettings.GetAccountTypeList
        objAppSettings.Close()
        Me.uxAccountType.Items.Clear()
        Me.uxAccountType.Items.Insert(0, New ListItem("Select", -1))
        If ds.Tables(0).Rows.Count > 0 Then
            Me.uxAccountType.DataSource = ds
            Me.uxAccountType.DataTextField = "Description"
            Me.uxAccountType.DataValueField = "VAlue"
            Me.uxAccountType.DataBind()
        End If
    End Sub

    Private Sub uxDeleteConfirm_Click(sender As Object, e As EventArgs) Handles uxDeleteConfirm.Click
        Try

            ' With a profile password required, this click only moves to the password step and
            ' fills in the login name. The deletion happens in uxDeleteFinal_Click.
            If SessionHelper.IsProfilePasswordRequired Then
                uxDeleteBeneficiaryDetails.Visible = False
                uxDeleteBeneficiaryConfirm.Visible = True
                uxDeleteBeneficiaryGrid.Visible = False
                uxdeleteLoginID.Text = SessionHelper.User.LoginName

            Else
                ' The hidden-field ID is re-checked against this user's non-confirmation list
                ' before DeleteBeneficiary is called, as in the confirm flow.
                If Not IsOwnBeneficiary(uxDeleteBeneID.Value, False) Then
                    MessageBox.Show("Invalid Beneficiary.", eMessageType.Information)
                    Exit Sub
                End If
                Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
                Dim Status As String

                Status = objFundTransfer.DeleteBeneficiary(uxDeleteBeneID.Value)
                objFundTransfer.Close()
                ' "0" means deleted: the flow returns to a refreshed grid and reports success. Any
                ' other status text is shown as the error.
                If Status = "0" Then
                    uxDeleteBeneficiary_CheckedChanged(Nothing, Nothing)
                    MessageBox.Show(String.Format("Intra Bank Beneficiary deleted successfully."), eMessageType.Success)
                Else
                    Throw New ApplicationException(Status)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try

    End Sub

    Private Sub uxDeleteFinal_Click(sender As Object, e As EventArgs) Handles uxDeleteFinal.Click
        Try


            ' Checks the profile password through ValidateOTP with an empty OTP and mode 0. When
            ' it returns False, this handler does nothing further.
            If BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, "", 0, uxdeleteProfilePassword.Text, "", Request, SessionHelper.LoggedInUserId, Session.SessionID) Then
                If Not IsOwnBeneficiary(uxDeleteBeneID.Value, False) Then
                    MessageBox.Show("Invalid Beneficiary.", eMessageType.Information)
                    Exit Sub
                End If
                Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
                Dim Status As String

                Status = objFundTransfer.DeleteBeneficiary(uxDeleteBeneID.Value)
                objFundTransfer.Close()
                If Status = "0" Then
                    uxDeleteBeneficiary_CheckedChanged(Nothing, Nothing)
                    MessageBox.Show(String.Format("Intra Bank Beneficiary deleted successfully."), eMessageType.Success)
                Else
                    Throw New ApplicationException(Status)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the transfer details for a reference and transaction type, then produces the PDF
    ''' slip only if the source account belongs to the current user. An empty result, or a FromAccNo
    ''' that matches none of the user's account numbers, shows "Invalid transfer reference."
    ''' instead.
    ''' </summary>
    Private Sub TransferReport(ByVal RefID As Int32, Optional ByVal TranType As Int32 = 0)
        Try

            Dim ds As New DataSet
            Dim objFundTransfer As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
            Dim str As New StringBuilder

            str.AppendFormat("@p_RefNo : {0} |", RefID)
            str.AppendFormat("@p_TranType : {0} |", TranType)
            ds = objFundTransfer.GetTransferDetail(str.ToString)
            objFundTransfer.Close()
            Dim objAuth As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
            Dim accounts = objAuth.GetHdAccountsAndMenus(SessionHelper.User.UserId, Session("ParentLoginId")).Tables("Account")
            objAuth.Close()
            ' Each account's number is the text before the first "-" of AccountNumberWithHead. For
            ' example, "00123-Savings" matches a FromAccNo of "00123".
            If ds.Tables(0).Rows.Count = 0 OrElse Not accounts.AsEnumerable().Any(Function(r) r("AccountNumberWithHead").ToString().Split("-"c)(0) = ds.Tables(0).Rows(0)("FromAccNo").ToString()) Then
                MessageBox.Show("Invalid transfer reference.", eMessageType.Information)
                Exit Sub
            End If
            BizGlobalModule.DownLoadPDF(ds, "Internal Bank Transfer", "TransferSlip.rpt", 0)

        Catch ex As Exception
            ' Errors here are shown with the default message type rather than eMessageType.Error.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Tst_Click(sender As Object, e As EventArgs) Handles Tst.Click
        ' Produces the slip for fixed reference 2 with transaction type 0. It goes through the
        ' same ownership check as a real transfer.
        TransferReport(2, 0)
    End Sub

End Class
