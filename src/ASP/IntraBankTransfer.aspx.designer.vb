Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope>
Public Class intrabanktransfer_aspx
    Inherits Global.IntraBankTransfer

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/IntraBankTransfer.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(7) As String
            dependencies(0) = "~/IntraBankTransfer.aspx"
            dependencies(1) = "~/HelpDesk.master"
            dependencies(2) = "~/HelpDesk.master.vb"
            dependencies(3) = "~/UserControls/HorizontalMenu.ascx"
            dependencies(4) = "~/UserControls/HorizontalMenu.ascx.vb"
            dependencies(5) = "~/UserControls/VerticalMenu.ascx"
            dependencies(6) = "~/UserControls/VerticalMenu.ascx.vb"
            dependencies(7) = "~/IntraBankTransfer.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode>
    Private Function __BuildControluxManageBeneficiary() As RadioButton
        Dim ctrl As New RadioButton()
        uxManageBeneficiary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxManageBeneficiary"
        ctrl.Text = "Add Beneficiary"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
        ctrl.GroupName = "A"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBeneficiary() As RadioButton
        Dim ctrl As New RadioButton()
        uxConfirmBeneficiary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmBeneficiary"
        ctrl.Text = "Confirm Beneficiary"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
        ctrl.GroupName = "A"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxMakePayment() As RadioButton
        Dim ctrl As New RadioButton()
        uxMakePayment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxMakePayment"
        ctrl.Text = "Make Payment"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
        ctrl.GroupName = "A"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteBeneficiary() As RadioButton
        Dim ctrl As New RadioButton()
        uxDeleteBeneficiary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteBeneficiary"
        ctrl.Text = "Delete Beneficiary"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "radio")
        ctrl.GroupName = "A"
        ctrl.AutoPostBack = True
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlTst() As Button
        Dim ctrl As New Button()
        Tst = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Tst"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Register"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral1() As Literal
        Dim ctrl As New Literal()
        Literal1 = ctrl
        ctrl.ID = "Literal1"
        ctrl.Text = "Name:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxBeneficiaryName() As TextBox
        Dim ctrl As New TextBox()
        uxBeneficiaryName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBeneficiaryName"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxLoanTypeLiteral() As Literal
        Dim ctrl As New Literal()
        uxLoanTypeLiteral = ctrl
        ctrl.ID = "uxLoanTypeLiteral"
        ctrl.Text = "Account Number:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxBeneficiaryAcNo() As TextBox
        Dim ctrl As New TextBox()
        uxBeneficiaryAcNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBeneficiaryAcNo"
        ctrl.MaxLength = 50
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxRegBenefeciary() As Button
        Dim ctrl As New Button()
        uxRegBenefeciary = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxRegBenefeciary"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Register"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxCancelReg() As Button
        Dim ctrl As New Button()
        uxCancelReg = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelReg"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxManageBeneficiaryPanel() As Panel
        Dim ctrl As New Panel()
        uxManageBeneficiaryPanel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxManageBeneficiaryPanel"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 655, True))
        Dim nameLiteral As Literal = __BuildControlLiteral1()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(655, 282, True))
        Dim nameBox As TextBox = __BuildControluxBeneficiaryName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(937, 328, True))
        Dim accountLiteral As Literal = __BuildControluxLoanTypeLiteral()
        parser.AddParsedSubObject(accountLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1265, 282, True))
        Dim accountBox As TextBox = __BuildControluxBeneficiaryAcNo()
        parser.AddParsedSubObject(accountBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1547, 315, True))
        Dim registerButton As Button = __BuildControluxRegBenefeciary()
        parser.AddParsedSubObject(registerButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    " & vbCrLf & "                                                    "))
        Dim cancelButton As Button = __BuildControluxCancelReg()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1862, 335, True))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control4(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control5(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control3() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Beneficiary Name"
        field.DataField = "BenName"
        __BuildControl__control4(field.HeaderStyle)
        __BuildControl__control5(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control7(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control6() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Beneficiary Account No."
        field.DataField = "BenAccNo"
        __BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control10() As Button
        Dim ctrl As New Button()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirm"
        ctrl.Text = "Select"
        ctrl.CssClass = "btn btn-default"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control10
        Return ctrl
    End Function

    Public Sub __DataBinding__control10(sender As Object, e As EventArgs)
        Dim target As Button = DirectCast(sender, Button)
        Dim container As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
        target.CommandArgument = Convert.ToString(Me.Eval("Id"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control9(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim selectButton As Button = __BuildControl__control10()
        parser.AddParsedSubObject(selectButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control11(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control12(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        __BuildControl__control11(field.HeaderStyle)
        __BuildControl__control12(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control2(__ctrl As DataControlFieldCollection)
        Dim nameField As BoundField = __BuildControl__control3()
        __ctrl.Add(nameField)
        Dim accountField As BoundField = __BuildControl__control6()
        __ctrl.Add(accountField)
        Dim selectField As TemplateField = __BuildControl__control8()
        __ctrl.Add(selectField)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBeneficiaryGrid() As GridView
        Dim ctrl As New GridView()
        uxConfirmBeneficiaryGrid = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmBeneficiaryGrid"
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 5
        ctrl.DataKeyNames = New String() {"Id"}
        ctrl.AllowPaging = True
        __BuildControl__control2(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral2() As Literal
        Dim ctrl As New Literal()
        Literal2 = ctrl
        ctrl.ID = "Literal2"
        ctrl.Text = " Beneficiary Name:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBenName() As TextBox
        Dim ctrl As New TextBox()
        uxConfirmBenName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxConfirmBenName"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral3() As Literal
        Dim ctrl As New Literal()
        Literal3 = ctrl
        ctrl.ID = "Literal3"
        ctrl.Text = "Beneficiary Account Number:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBenAccNo() As TextBox
        Dim ctrl As New TextBox()
        uxConfirmBenAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxConfirmBenAccNo"
        ctrl.MaxLength = 15
        ctrl.Enabled = False
        ctrl.Width = New Unit(250.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBeneID() As HiddenField
        Dim ctrl As New HiddenField()
        uxConfirmBeneID = ctrl
        ctrl.ID = "uxConfirmBeneID"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBenificiary() As Button
        Dim ctrl As New Button()
        uxConfirmBenificiary = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmBenificiary"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Next"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxCancelConfirm() As Button
        Dim ctrl As New Button()
        uxCancelConfirm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelConfirm"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Back"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmDetails() As Panel
        Dim ctrl As New Panel()
        uxConfirmDetails = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmDetails"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2197, 434, True))
        Dim nameLiteral As Literal = __BuildControlLiteral2()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2631, 466, True))
        Dim nameBox As TextBox = __BuildControluxConfirmBenName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3097, 482, True))
        Dim accountLiteral As Literal = __BuildControlLiteral3()
        parser.AddParsedSubObject(accountLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3579, 466, True))
        Dim accountBox As TextBox = __BuildControluxConfirmBenAccNo()
        parser.AddParsedSubObject(accountBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        Dim idField As HiddenField = __BuildControluxConfirmBeneID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4045, 521, True))
        Dim nextButton As Button = __BuildControluxConfirmBenificiary()
        parser.AddParsedSubObject(nextButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim backButton As Button = __BuildControluxCancelConfirm()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral4() As Literal
        Dim ctrl As New Literal()
        Literal4 = ctrl
        ctrl.ID = "Literal4"
        ctrl.Text = "Enter OTP:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmOTP() As TextBox
        Dim ctrl As New TextBox()
        uxConfirmOTP = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConfirmOTP"
        ctrl.MaxLength = 10
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
        ctrl.Width = New Unit(125.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxResendConfirmOTP() As Button
        Dim ctrl As New Button()
        uxResendConfirmOTP = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxResendConfirmOTP"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Send OTP"
        ctrl.Width = New Unit(120.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral5() As Literal
        Dim ctrl As New Literal()
        Literal5 = ctrl
        ctrl.ID = "Literal5"
        ctrl.Text = "Login ID:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control14() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral5()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBenLoginID() As TextBox
        Dim ctrl As New TextBox()
        uxConfirmBenLoginID = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConfirmBenLoginID"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(245.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control15() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxConfirmBenLoginID()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control13(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control14()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control15()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxConFirmBenLogin() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxConFirmBenLogin = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg1")
        row.ID = "uxConFirmBenLogin"
        __BuildControl__control13(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral15() As Literal
        Dim ctrl As New Literal()
        Literal15 = ctrl
        ctrl.ID = "Literal15"
        ctrl.Text = "Profile Password:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control17() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral15()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConFirmBenProfilePassword() As TextBox
        Dim ctrl As New TextBox()
        uxConFirmBenProfilePassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConFirmBenProfilePassword"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(245.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.Password
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control18() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxConFirmBenProfilePassword()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control16(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control17()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control18()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxConFirmBenProfile() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxConFirmBenProfile = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg2")
        row.ID = "uxConFirmBenProfile"
        __BuildControl__control16(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral6() As Literal
        Dim ctrl As New Literal()
        Literal6 = ctrl
        ctrl.ID = "Literal6"
        ctrl.Text = "Tranaction Password:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control20() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral6()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConFirmBenPassord() As TextBox
        Dim ctrl As New TextBox()
        uxConFirmBenPassord = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConFirmBenPassord"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.Password
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control21() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxConFirmBenPassord()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control19(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control20()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control21()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxConFirmBenTrPass() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxConFirmBenTrPass = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg2")
        row.ID = "uxConFirmBenTrPass"
        __BuildControl__control19(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBenFinal() As Button
        Dim ctrl As New Button()
        uxConfirmBenFinal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmBenFinal"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Confirm"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxCancelBenFinal() As Button
        Dim ctrl As New Button()
        uxCancelBenFinal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelBenFinal"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Back"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmTrPassword() As Panel
        Dim ctrl As New Panel()
        uxConfirmTrPassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmTrPassword"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4566, 434, True))
        Dim otpLiteral As Literal = __BuildControlLiteral4()
        parser.AddParsedSubObject(otpLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5000, 465, True))
        Dim otpBox As TextBox = __BuildControluxConfirmOTP()
        parser.AddParsedSubObject(otpBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </div>" & vbCrLf & "                                                            <div class=""col-xs-2"">" & vbCrLf & "                                                                "))
        Dim sendOtpButton As Button = __BuildControluxResendConfirmOTP()
        parser.AddParsedSubObject(sendOtpButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5465, 302, True))
        Dim loginRow As HtmlTableRow = __BuildControluxConFirmBenLogin()
        parser.AddParsedSubObject(loginRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim profileRow As HtmlTableRow = __BuildControluxConFirmBenProfile()
        parser.AddParsedSubObject(profileRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                               "))
        Dim passwordRow As HtmlTableRow = __BuildControluxConFirmBenTrPass()
        parser.AddParsedSubObject(passwordRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr class=""bg2"">" & vbCrLf & "                                                    <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                                        "))
        Dim confirmButton As Button = __BuildControluxConfirmBenFinal()
        parser.AddParsedSubObject(confirmButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim backButton As Button = __BuildControluxCancelBenFinal()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxConfirmBeneficiaryPanel() As Panel
        Dim ctrl As New Panel()
        uxConfirmBeneficiaryPanel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmBeneficiaryPanel"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5767, 278, True))
        Dim grid As GridView = __BuildControluxConfirmBeneficiaryGrid()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim detailsPanel As Panel = __BuildControluxConfirmDetails()
        parser.AddParsedSubObject(detailsPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim passwordPanel As Panel = __BuildControluxConfirmTrPassword()
        parser.AddParsedSubObject(passwordPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </fieldset>" & vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral13() As Literal
        Dim ctrl As New Literal()
        Literal13 = ctrl
        ctrl.ID = "Literal13"
        ctrl.Text = "Debit Account:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control23() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control22(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control23()
        __ctrl.Add(item)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentFromAccount() As DropDownList
        Dim ctrl As New DropDownList()
        uxPaymentFromAccount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentFromAccount"
        ctrl.CssClass = "form-control"
        ctrl.CausesValidation = True
        ctrl.EnableTheming = True
        ctrl.Font.Bold = True
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = True
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        __BuildControl__control22(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxShowBalanceDet() As LinkButton
        Dim ctrl As New LinkButton()
        uxShowBalanceDet = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxShowBalanceDet"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Show Balance"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxClientBalance() As Label
        Dim ctrl As New Label()
        uxClientBalance = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxClientBalance"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxHideBalanceDet() As LinkButton
        Dim ctrl As New LinkButton()
        uxHideBalanceDet = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxHideBalanceDet"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Hide Balance"
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxBalanceView() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        uxBalanceView = cell
        cell.ID = "uxBalanceView"
        cell.Visible = False
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim showLink As LinkButton = __BuildControluxShowBalanceDet()
        parser.AddParsedSubObject(showLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim balanceLabel As Label = __BuildControluxClientBalance()
        parser.AddParsedSubObject(balanceLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim hideLink As LinkButton = __BuildControluxHideBalanceDet()
        parser.AddParsedSubObject(hideLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral7() As Literal
        Dim ctrl As New Literal()
        Literal7 = ctrl
        ctrl.ID = "Literal7"
        ctrl.Text = "Beneficiary:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control25() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control24(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control25()
        __ctrl.Add(item)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentBenFiciaryList() As DropDownList
        Dim ctrl As New DropDownList()
        uxPaymentBenFiciaryList = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentBenFiciaryList"
        ctrl.CssClass = "form-control"
        ctrl.CausesValidation = True
        ctrl.EnableTheming = True
        ctrl.Font.Bold = True
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = False
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        __BuildControl__control24(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral14() As Literal
        Dim ctrl As New Literal()
        Literal14 = ctrl
        ctrl.ID = "Literal14"
        ctrl.Text = "Payment Type:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control26(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control27()
        __ctrl.Add(item)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxAccountType() As DropDownList
        Dim ctrl As New DropDownList()
        uxAccountType = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxAccountType"
        ctrl.CssClass = "form-control"
        ctrl.CausesValidation = True
        ctrl.EnableTheming = True
        ctrl.Font.Bold = True
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = False
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        __BuildControl__control26(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral9() As Literal
        Dim ctrl As New Literal()
        Literal9 = ctrl
        ctrl.ID = "Literal9"
        ctrl.Text = "Amount:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentAmount() As TextBox
        Dim ctrl As New TextBox()
        uxPaymentAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxPaymentAmount"
        ctrl.MaxLength = 15
        ctrl.Enabled = True
        ctrl.Width = New Unit(255.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral10() As Literal
        Dim ctrl As New Literal()
        Literal10 = ctrl
        ctrl.ID = "Literal10"
        ctrl.Text = "Remarks:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentRemarks() As TextBox
        Dim ctrl As New TextBox()
        uxPaymentRemarks = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxPaymentRemarks"
        ctrl.MaxLength = 100
        ctrl.Enabled = True
        ctrl.Width = New Unit(255.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentNext() As Button
        Dim ctrl As New Button()
        uxPaymentNext = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentNext"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Next"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxResetPayment() As Button
        Dim ctrl As New Button()
        uxResetPayment = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxResetPayment"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentDetails() As Panel
        Dim ctrl As New Panel()
        uxPaymentDetails = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentDetails"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6045, 434, True))
        Dim debitLiteral As Literal = __BuildControlLiteral13()
        parser.AddParsedSubObject(debitLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6479, 310, True))
        Dim fromAccountList As DropDownList = __BuildControluxPaymentFromAccount()
        parser.AddParsedSubObject(fromAccountList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    "))
        Dim balanceCell As HtmlTableCell = __BuildControluxBalanceView()
        parser.AddParsedSubObject(balanceCell)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6789, 289, True))
        Dim beneficiaryLiteral As Literal = __BuildControlLiteral7()
        parser.AddParsedSubObject(beneficiaryLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7078, 310, True))
        Dim beneficiaryList As DropDownList = __BuildControluxPaymentBenFiciaryList()
        parser.AddParsedSubObject(beneficiaryList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7388, 402, True))
        Dim typeLiteral As Literal = __BuildControlLiteral14()
        parser.AddParsedSubObject(typeLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7790, 310, True))
        Dim typeList As DropDownList = __BuildControluxAccountType()
        parser.AddParsedSubObject(typeList)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8100, 402, True))
        Dim amountLiteral As Literal = __BuildControlLiteral9()
        parser.AddParsedSubObject(amountLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8502, 310, True))
        Dim amountBox As TextBox = __BuildControluxPaymentAmount()
        parser.AddParsedSubObject(amountBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8812, 348, True))
        Dim remarksLiteral As Literal = __BuildControlLiteral10()
        parser.AddParsedSubObject(remarksLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9160, 310, True))
        Dim remarksBox As TextBox = __BuildControluxPaymentRemarks()
        parser.AddParsedSubObject(remarksBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9470, 385, True))
        Dim nextButton As Button = __BuildControluxPaymentNext()
        parser.AddParsedSubObject(nextButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim resetButton As Button = __BuildControluxResetPayment()
        parser.AddParsedSubObject(resetButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral8() As Literal
        Dim ctrl As New Literal()
        Literal8 = ctrl
        ctrl.ID = "Literal8"
        ctrl.Text = "Enter OTP:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentOTP() As TextBox
        Dim ctrl As New TextBox()
        uxPaymentOTP = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxPaymentOTP"
        ctrl.MaxLength = 10
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
        ctrl.Width = New Unit(125.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentSendOTP() As Button
        Dim ctrl As New Button()
        uxPaymentSendOTP = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentSendOTP"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Send OTP"
        ctrl.Width = New Unit(120.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral11() As Literal
        Dim ctrl As New Literal()
        Literal11 = ctrl
        ctrl.ID = "Literal11"
        ctrl.Text = "Login ID:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control29() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral11()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentLoginID() As TextBox
        Dim ctrl As New TextBox()
        uxPaymentLoginID = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxPaymentLoginID"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxPaymentLoginID()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control28(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control29()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control30()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentTranLogin() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxPaymentTranLogin = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg1")
        row.ID = "uxPaymentTranLogin"
        __BuildControl__control28(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral12() As Literal
        Dim ctrl As New Literal()
        Literal12 = ctrl
        ctrl.ID = "Literal12"
        ctrl.Text = "Tranaction Password:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control32() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral12()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentPassword() As TextBox
        Dim ctrl As New TextBox()
        uxPaymentPassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxPaymentPassword"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.Password
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control33() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxPaymentPassword()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control31(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control32()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control33()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentTranPassword() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxPaymentTranPassword = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg2")
        row.ID = "uxPaymentTranPassword"
        __BuildControl__control31(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentFinal() As Button
        Dim ctrl As New Button()
        uxPaymentFinal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentFinal"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Confirm"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentCancel() As Button
        Dim ctrl As New Button()
        uxPaymentCancel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentCancel"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Back"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxPaymentPasswordPanel() As Panel
        Dim ctrl As New Panel()
        uxPaymentPasswordPanel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxPaymentPasswordPanel"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9855, 434, True))
        Dim otpLiteral As Literal = __BuildControlLiteral8()
        parser.AddParsedSubObject(otpLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10289, 538, True))
        Dim otpBox As TextBox = __BuildControluxPaymentOTP()
        parser.AddParsedSubObject(otpBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </div>" & vbCrLf & "                                                             <div class=""col-xs-2"">" & vbCrLf & "                                                                "))
        Dim sendOtpButton As Button = __BuildControluxPaymentSendOTP()
        parser.AddParsedSubObject(sendOtpButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10827, 355, True))
        Dim loginRow As HtmlTableRow = __BuildControluxPaymentTranLogin()
        parser.AddParsedSubObject(loginRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim passwordRow As HtmlTableRow = __BuildControluxPaymentTranPassword()
        parser.AddParsedSubObject(passwordRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr class=""bg2"">" & vbCrLf & "                                                    <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                                        "))
        Dim confirmButton As Button = __BuildControluxPaymentFinal()
        parser.AddParsedSubObject(confirmButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim backButton As Button = __BuildControluxPaymentCancel()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxMakePaymentPanel() As Panel
        Dim ctrl As New Panel()
        uxMakePaymentPanel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxMakePaymentPanel"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11182, 413, True))
        Dim detailsPanel As Panel = __BuildControluxPaymentDetails()
        parser.AddParsedSubObject(detailsPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim passwordPanel As Panel = __BuildControluxPaymentPasswordPanel()
        parser.AddParsedSubObject(passwordPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </fieldset>" & vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control36(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Right
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control37(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control35() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Beneficiary Name"
        field.DataField = "BenName"
        __BuildControl__control36(field.HeaderStyle)
        __BuildControl__control37(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control39(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control38() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Beneficiary Account No."
        field.DataField = "BenAccNo"
        __BuildControl__control39(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control41(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control40() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Beneficiary Status"
        field.DataField = "Status"
        __BuildControl__control41(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control44() As Button
        Dim ctrl As New Button()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDelete"
        ctrl.Text = "Select"
        ctrl.CssClass = "btn btn-default"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control44
        Return ctrl
    End Function

    Public Sub __DataBinding__control44(sender As Object, e As EventArgs)
        Dim target As Button = DirectCast(sender, Button)
        Dim container As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
        target.CommandArgument = Convert.ToString(Me.Eval("Id"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control43(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    " & vbCrLf & "                                                    "))
        Dim selectButton As Button = __BuildControl__control44()
        parser.AddParsedSubObject(selectButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control45(__ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control46(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control42() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control43), Nothing)
        __BuildControl__control45(field.HeaderStyle)
        __BuildControl__control46(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control34(__ctrl As DataControlFieldCollection)
        Dim nameField As BoundField = __BuildControl__control35()
        __ctrl.Add(nameField)
        Dim accountField As BoundField = __BuildControl__control38()
        __ctrl.Add(accountField)
        Dim statusField As BoundField = __BuildControl__control40()
        __ctrl.Add(statusField)
        Dim selectField As TemplateField = __BuildControl__control42()
        __ctrl.Add(selectField)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteBeneficiaryGrid() As GridView
        Dim ctrl As New GridView()
        uxDeleteBeneficiaryGrid = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteBeneficiaryGrid"
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 5
        ctrl.DataKeyNames = New String() {"Id"}
        ctrl.AllowPaging = True
        __BuildControl__control34(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral16() As Literal
        Dim ctrl As New Literal()
        Literal16 = ctrl
        ctrl.ID = "Literal16"
        ctrl.Text = "Beneficiary Name:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteBeneficiaryName() As TextBox
        Dim ctrl As New TextBox()
        uxdeleteBeneficiaryName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxdeleteBeneficiaryName"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral17() As Literal
        Dim ctrl As New Literal()
        Literal17 = ctrl
        ctrl.ID = "Literal17"
        ctrl.Text = "Beneficiary Account No:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteBeneficiaryAccountNo() As TextBox
        Dim ctrl As New TextBox()
        uxdeleteBeneficiaryAccountNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxdeleteBeneficiaryAccountNo"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral18() As Literal
        Dim ctrl As New Literal()
        Literal18 = ctrl
        ctrl.ID = "Literal18"
        ctrl.Text = "Beneficiary Status:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteBeneficiaryStatus() As TextBox
        Dim ctrl As New TextBox()
        uxdeleteBeneficiaryStatus = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxdeleteBeneficiaryStatus"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteConfirm() As Button
        Dim ctrl As New Button()
        uxDeleteConfirm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteConfirm"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Confirm"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteCancel() As Button
        Dim ctrl As New Button()
        uxDeleteCancel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteCancel"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteBeneficiaryDetails() As Panel
        Dim ctrl As New Panel()
        uxDeleteBeneficiaryDetails = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteBeneficiaryDetails"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11595, 434, True))
        Dim nameLiteral As Literal = __BuildControlLiteral16()
        parser.AddParsedSubObject(nameLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12029, 298, True))
        Dim nameBox As TextBox = __BuildControluxdeleteBeneficiaryName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12327, 348, True))
        Dim accountLiteral As Literal = __BuildControlLiteral17()
        parser.AddParsedSubObject(accountLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12675, 298, True))
        Dim accountBox As TextBox = __BuildControluxdeleteBeneficiaryAccountNo()
        parser.AddParsedSubObject(accountBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12973, 348, True))
        Dim statusLiteral As Literal = __BuildControlLiteral18()
        parser.AddParsedSubObject(statusLiteral)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13321, 298, True))
        Dim statusBox As TextBox = __BuildControluxdeleteBeneficiaryStatus()
        parser.AddParsedSubObject(statusBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13619, 337, True))
        Dim confirmButton As Button = __BuildControluxDeleteConfirm()
        parser.AddParsedSubObject(confirmButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim cancelButton As Button = __BuildControluxDeleteCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral20() As Literal
        Dim ctrl As New Literal()
        Literal20 = ctrl
        ctrl.ID = "Literal20"
        ctrl.Text = "Login ID:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control48() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral20()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteLoginID() As TextBox
        Dim ctrl As New TextBox()
        uxdeleteLoginID = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxdeleteLoginID"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control49() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxdeleteLoginID()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control47(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control48()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control49()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlTr1() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Tr1 = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg1")
        row.ID = "Tr1"
        __BuildControl__control47(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLiteral19() As Literal
        Dim ctrl As New Literal()
        Literal19 = ctrl
        ctrl.ID = "Literal19"
        ctrl.Text = "Profile Password:"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control51() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim label As Literal = __BuildControlLiteral19()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteProfilePassword() As TextBox
        Dim ctrl As New TextBox()
        uxdeleteProfilePassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxdeleteProfilePassword"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(200.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.Password
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control52() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim box As TextBox = __BuildControluxdeleteProfilePassword()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control50(__ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control51()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control52()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteProfilePasswordRow() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxdeleteProfilePasswordRow = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg2")
        row.ID = "uxdeleteProfilePasswordRow"
        __BuildControl__control50(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteBeneID() As HiddenField
        Dim ctrl As New HiddenField()
        uxDeleteBeneID = ctrl
        ctrl.ID = "uxDeleteBeneID"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteFinal() As Button
        Dim ctrl As New Button()
        uxDeleteFinal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteFinal"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Delete"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxdeleteFinalCancel() As Button
        Dim ctrl As New Button()
        uxdeleteFinalCancel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxdeleteFinalCancel"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteBeneficiaryConfirm() As Panel
        Dim ctrl As New Panel()
        uxDeleteBeneficiaryConfirm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteBeneficiaryConfirm"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <div class=""main-table"">" & vbCrLf & "                                            <table class=""customer-details"" border=""1"" cellpadding=""0"" cellspacing=""0"" width=""100%"">" & vbCrLf & "                                                 "))
        Dim loginRow As HtmlTableRow = __BuildControlTr1()
        parser.AddParsedSubObject(loginRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim passwordRow As HtmlTableRow = __BuildControluxdeleteProfilePasswordRow()
        parser.AddParsedSubObject(passwordRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <tr class=""bg2"">" & vbCrLf & "                                                    <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                                        "))
        Dim idField As HiddenField = __BuildControluxDeleteBeneID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim deleteButton As Button = __BuildControluxDeleteFinal()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        Dim cancelButton As Button = __BuildControluxdeleteFinalCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        </div>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControluxDeleteBeneficiaryPanel() As Panel
        Dim ctrl As New Panel()
        uxDeleteBeneficiaryPanel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxDeleteBeneficiaryPanel"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13956, 277, True))
        Dim grid As GridView = __BuildControluxDeleteBeneficiaryGrid()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
        Dim detailsPanel As Panel = __BuildControluxDeleteBeneficiaryDetails()
        parser.AddParsedSubObject(detailsPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim confirmPanel As Panel = __BuildControluxDeleteBeneficiaryConfirm()
        parser.AddParsedSubObject(confirmPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </fieldset>" & vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14233, 325, True))
        Dim manageRadio As RadioButton = __BuildControluxManageBeneficiary()
        parser.AddParsedSubObject(manageRadio)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""row"">" & vbCrLf & "                        <div class=""col-lg-3"">" & vbCrLf & "                            "))
        Dim confirmRadio As RadioButton = __BuildControluxConfirmBeneficiary()
        parser.AddParsedSubObject(confirmRadio)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""row"">" & vbCrLf & "                        <div class=""col-lg-3"">" & vbCrLf & "                            "))
        Dim paymentRadio As RadioButton = __BuildControluxMakePayment()
        parser.AddParsedSubObject(paymentRadio)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""row"">" & vbCrLf & "                        <div class=""col-lg-3"">" & vbCrLf & "                            "))
        Dim deleteRadio As RadioButton = __BuildControluxDeleteBeneficiary()
        parser.AddParsedSubObject(deleteRadio)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""row"">" & vbCrLf & "                        <div class=""col-lg-3"">" & vbCrLf & "                            "))
        Dim testButton As Button = __BuildControlTst()
        parser.AddParsedSubObject(testButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           " & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        Dim managePanel As Panel = __BuildControluxManageBeneficiaryPanel()
        parser.AddParsedSubObject(managePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim confirmPanel As Panel = __BuildControluxConfirmBeneficiaryPanel()
        parser.AddParsedSubObject(confirmPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim paymentPanel As Panel = __BuildControluxMakePaymentPanel()
        parser.AddParsedSubObject(paymentPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deletePanel As Panel = __BuildControluxDeleteBeneficiaryPanel()
        parser.AddParsedSubObject(deletePanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14558, 1005, True))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlTree(__ctrl As intrabanktransfer_aspx)
        __ctrl.Title = "IntraBank Transfer"
        __ctrl.MasterPageFile = "~/HelpDesk.master"
        __ctrl.Theme = "bank_theme1"
        InitializeCulture()
        AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 569969177
    End Function

    <DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
