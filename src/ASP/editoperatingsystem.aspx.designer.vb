Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_hostsoperatingsystems_editoperatingsystem_aspx
        Inherits Global.admin_hostsoperatingsystems_editoperatingsystem
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared _initialized As Boolean
        Private Shared _fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/hostsoperatingsystems/editoperatingsystem.aspx"
            If Not _initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/hostsoperatingsystems/editoperatingsystem.aspx"
                dependencies(1) = "~/admin/hostsoperatingsystems/editoperatingsystem.aspx.vb"
                _fileDependencies = GetWrappedFileDependencies(dependencies)
                _initialized = True
            End If
            Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildDocumentStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStylesheetLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "~/App_Themes/stylesheet-8000.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildScriptsLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-3.3.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8397.min.js""></script>" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Return title
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLitHead() As Literal
            Dim literal As New Literal()
            litHead = literal
            literal.ID = "litHead"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(BuildStylesheetLink())
            parser.AddParsedSubObject(BuildScriptsLiteral())
            parser.AddParsedSubObject(BuildTitle())
            parser.AddParsedSubObject(BuildLitHead())
            Return head
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBodyStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFormStartLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim scriptManager As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            scriptManager.AsyncPostBackTimeout = 3600
            Return scriptManager
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOuterContainerLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildInnerContainerLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "         <div class=""title"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildImage2() As Image
            Dim img As New Image()
            Image2 = img
            img.ApplyStyleSheetSkin(Me)
            img.ID = "Image2"
            img.ImageUrl = "~/images/black-hosts-os-16.png"
            img.ImageAlign = ImageAlign.Baseline
            Return img
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildIntroLiteral() As LiteralControl
            Dim literal As New LiteralControl("&nbsp;Edit Operating System</div> " & vbCrLf &
                "    <div class=""line"" style=""width: 260px;""></div>  " & vbCrLf &
                "        <table>" & vbCrLf &
                "             <tr>" & vbCrLf &
                "                <td>Please make changes to the Operating System record below as appropriate.<br /><br /><br />" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                <table>" & vbCrLf &
                "                <tr><td>" & vbCrLf &
                "                    <table>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""height: 30px; width: 125px;"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel1() As Label
            Dim lbl As New Label()
            Label1 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label1"
            lbl.Text = "Host Type"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHostTypeCellLiteral() As LiteralControl
            Dim literal As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td style=""height: 30px;""> ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHostTypes() As Telerik.Web.UI.RadComboBox
            Dim comboBox As New Telerik.Web.UI.RadComboBox()
            HostTypes = comboBox
            comboBox.ApplyStyleSheetSkin(Me)
            comboBox.ID = "HostTypes"
            comboBox.Skin = "Metro"
            comboBox.Width = New Unit(405.0, UnitType.Pixel)
            comboBox.AutoPostBack = False
            comboBox.MaxHeight = New Unit(300.0, UnitType.Pixel)
            comboBox.CausesValidation = False
            comboBox.DropDownWidth = New Unit(350.0, UnitType.Pixel)
            comboBox.NoWrap = True
            comboBox.Filter = Telerik.Web.UI.RadComboBoxFilter.Contains
            comboBox.AllowCustomText = False
            comboBox.MarkFirstMatch = False
            Return comboBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOperatingSystemRowLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""height: 30px; width: 125px; vertical-align: top;"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel5() As Label
            Dim lbl As New Label()
            Label5 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label5"
            lbl.Text = "Operating System"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOperatingSystemCellLiteral() As LiteralControl
            Dim literal As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td style=""height: 30px; vertical-align: top;"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOperatingSystem() As TextBox
            Dim box As New TextBox()
            OperatingSystem = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "OperatingSystem"
            box.Width = New Unit(400.0, UnitType.Pixel)
            box.MaxLength = 100
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildADAttributeRowLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""height: 30px; width: 125px; vertical-align: top; vertical-align: top;"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel2() As Label
            Dim lbl As New Label()
            Label2 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            lbl.Text = "AD Attribute"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildADAttributeCellLiteral() As LiteralControl
            Dim literal As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td style=""height: 30px; vertical-align: top; vertical-align: top;"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildADAttribute() As TextBox
            Dim box As New TextBox()
            ADAttribute = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "ADAttribute"
            box.Width = New Unit(400.0, UnitType.Pixel)
            box.MaxLength = 100
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildADAttributeHelpLiteral() As LiteralControl
            Dim literal As New LiteralControl("<br />" & vbCrLf &
                "                                The AD Attribute field is used when 'Discovering' Hosts within your AD environment.<br />" & vbCrLf &
                "                                Please specify the AD Attribute, even if you're not using the Discovery feature." & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td style=""height: 30px; width: 125px; vertical-align: top;"">")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel3() As Label
            Dim lbl As New Label()
            Label3 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label3"
            lbl.Text = "Heartbeat Hours"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHeartbeatCellLiteral() As LiteralControl
            Dim literal As New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                            <td style=""height: 30px; vertical-align: top;"">" & vbCrLf &
                "                                ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub SetupHeartbeatStartDateInput(dateInput As Telerik.Web.UI.RadDateInput)
            dateInput.ID = "DateEndPeriod"
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildHeartbeatStartHour() As Telerik.Web.UI.RadTimePicker
            Dim picker As New Telerik.Web.UI.RadTimePicker()
            HeartbeatStartHour = picker
            picker.ApplyStyleSheetSkin(Me)
            picker.ID = "HeartbeatStartHour"
            picker.Width = New Unit(100.0, UnitType.Pixel)
            picker.Skin = "Metro"
            picker.Enabled = True
            CType(picker, IAttributeAccessor).SetAttribute("Style", "vertical-align: middle;")
            SetupHeartbeatStartDateInput(picker.DateInput)
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPickerSeparatorLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                 ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub SetupHeartbeatEndDateInput(dateInput As Telerik.Web.UI.RadDateInput)
            dateInput.ID = "DateInput1"
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildHeartbeatEndHour() As Telerik.Web.UI.RadTimePicker
            Dim picker As New Telerik.Web.UI.RadTimePicker()
            HeartbeatEndHour = picker
            picker.ApplyStyleSheetSkin(Me)
            picker.ID = "HeartbeatEndHour"
            picker.Width = New Unit(100.0, UnitType.Pixel)
            picker.Skin = "Metro"
            picker.Enabled = True
            CType(picker, IAttributeAccessor).SetAttribute("Style", "vertical-align: middle;")
            SetupHeartbeatEndDateInput(picker.DateInput)
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHeartbeatHelpLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "                                <br />" & vbCrLf &
                "                                Heartbeat checks the Host is online between the hours selected above." & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                    </table>" & vbCrLf &
                "                </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr><td><div class=""line"" style=""margin-bottom: 5px !important;""></div></td></tr>" & vbCrLf &
                "                <tr><td align=""right"">" & vbCrLf &
                "                    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildSaveText() As LiteralControl
            Dim literal As New LiteralControl("Save")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildSaveButton() As LinkButton
            Dim button As New LinkButton()
            SaveButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "SaveButton"
            button.CssClass = "stLink2"
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(BuildSaveText())
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildButtonSeparatorLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildCancelText() As LiteralControl
            Dim literal As New LiteralControl("Cancel")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildCancelButton() As LinkButton
            Dim button As New LinkButton()
            CancelButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "CancelButton"
            button.CssClass = "stLink2"
            button.CausesValidation = False
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(BuildCancelText())
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTableEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf &
                "                    </td></tr>" & vbCrLf &
                "                </table>" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ControlToValidate = "OperatingSystem"
            validator.Display = ValidatorDisplay.None
            validator.ErrorMessage = "Operating System is a required field"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildValidatorSeparatorLiteral1() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            validator.ControlToValidate = "ADAttribute"
            validator.Display = ValidatorDisplay.None
            validator.ErrorMessage = "ADA ttribute is a required field"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildValidatorSeparatorLiteral2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildValidationSummary1() As ValidationSummary
            Dim summary As New ValidationSummary()
            ValidationSummary1 = summary
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "ValidationSummary1"
            summary.Height = New Unit(67.0, UnitType.Pixel)
            summary.ShowMessageBox = True
            summary.ShowSummary = False
            Return summary
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildInnerContainerEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "            </div>" & vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim panel As New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            panel.Width = New Unit(100.0, UnitType.Percentage)
            panel.Height = New Unit(100.0, UnitType.Percentage)
            panel.CssClass = "mainPanel"
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(BuildInnerContainerLiteral())
            parser.AddParsedSubObject(BuildImage2())
            parser.AddParsedSubObject(BuildIntroLiteral())
            parser.AddParsedSubObject(BuildLabel1())
            parser.AddParsedSubObject(BuildHostTypeCellLiteral())
            parser.AddParsedSubObject(BuildHostTypes())
            parser.AddParsedSubObject(BuildOperatingSystemRowLiteral())
            parser.AddParsedSubObject(BuildLabel5())
            parser.AddParsedSubObject(BuildOperatingSystemCellLiteral())
            parser.AddParsedSubObject(BuildOperatingSystem())
            parser.AddParsedSubObject(BuildADAttributeRowLiteral())
            parser.AddParsedSubObject(BuildLabel2())
            parser.AddParsedSubObject(BuildADAttributeCellLiteral())
            parser.AddParsedSubObject(BuildADAttribute())
            parser.AddParsedSubObject(BuildADAttributeHelpLiteral())
            parser.AddParsedSubObject(BuildLabel3())
            parser.AddParsedSubObject(BuildHeartbeatCellLiteral())
            parser.AddParsedSubObject(BuildHeartbeatStartHour())
            parser.AddParsedSubObject(BuildPickerSeparatorLiteral())
            parser.AddParsedSubObject(BuildHeartbeatEndHour())
            parser.AddParsedSubObject(BuildHeartbeatHelpLiteral())
            parser.AddParsedSubObject(BuildSaveButton())
            parser.AddParsedSubObject(BuildButtonSeparatorLiteral())
            parser.AddParsedSubObject(BuildCancelButton())
            parser.AddParsedSubObject(BuildTableEndLiteral())
            parser.AddParsedSubObject(BuildRequiredFieldValidator1())
            parser.AddParsedSubObject(BuildValidatorSeparatorLiteral1())
            parser.AddParsedSubObject(BuildRequiredFieldValidator2())
            parser.AddParsedSubObject(BuildValidatorSeparatorLiteral2())
            parser.AddParsedSubObject(BuildValidationSummary1())
            parser.AddParsedSubObject(BuildInnerContainerEndLiteral())
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHiddenSeparatorLiteral1() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHidden_HeartbeatStartHour() As TextBox
            Dim box As New TextBox()
            Hidden_HeartbeatStartHour = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "Hidden_HeartbeatStartHour"
            box.Visible = False
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHiddenSeparatorLiteral2() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHidden_HeartbeatEndHour() As TextBox
            Dim box As New TextBox()
            Hidden_HeartbeatEndHour = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "Hidden_HeartbeatEndHour"
            box.Visible = False
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOuterContainerEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildForm1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(BuildFormStartLiteral())
            parser.AddParsedSubObject(BuildRadScriptManager1())
            parser.AddParsedSubObject(BuildOuterContainerLiteral())
            parser.AddParsedSubObject(BuildMainPanel())
            parser.AddParsedSubObject(BuildHiddenSeparatorLiteral1())
            parser.AddParsedSubObject(BuildHidden_HeartbeatStartHour())
            parser.AddParsedSubObject(BuildHiddenSeparatorLiteral2())
            parser.AddParsedSubObject(BuildHidden_HeartbeatEndHour())
            parser.AddParsedSubObject(BuildOuterContainerEndLiteral())
            Return form
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDocumentEndLiteral() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ctrl As admin_hostsoperatingsystems_editoperatingsystem_aspx)
            ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            InitializeCulture()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildDocumentStartLiteral())
            parser.AddParsedSubObject(BuildHead1())
            parser.AddParsedSubObject(BuildBodyStartLiteral())
            parser.AddParsedSubObject(BuildForm1())
            parser.AddParsedSubObject(BuildDocumentEndLiteral())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            AddWrappedFileDependencies(_fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1060186531
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
