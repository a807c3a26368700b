Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class bloodbank_recordbleedingprocess_aspx
        Inherits Global.BloodBank_RecordBleedingProcess
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/BloodBank/RecordBleedingProcess.aspx"
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/BloodBank/RecordBleedingProcess.aspx"
                dependencies(1) = "~/BloodBank/RecordBleedingProcess.aspx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTitle() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("Blood Bank :: Bleeding Entry Selection"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildIconLink() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            link.Href = "../Img/favicon.ico"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildStyleLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildStatusMenuLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/StatusMenuCss/StatusMenu.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildPatientRecordLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildJQueryUiLink() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHead() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(BuildTitle())
            parser.AddParsedSubObject(BuildIconLink())
            parser.AddParsedSubObject(BuildStyleLink())
            parser.AddParsedSubObject(BuildStatusMenuLink())
            parser.AddParsedSubObject(BuildPatientRecordLink())
            parser.AddParsedSubObject(BuildJQueryUiLink())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 19938, True))
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDivPatientTitle() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divPatientTitle = div
            CType(div, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            div.ID = "divPatientTitle"
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Bleeding Process - Selection" & vbCrLf & "    "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHeaderLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                        <table id=""tblScreenedDetails"" style="""" width=""100%"" border=""0"" cellspacing=""0""" & vbCrLf &
                "                                                            cellpadding=""5"" align=""center"" class=""TableData FS11 TableDataHover"">" & vbCrLf &
                "                                                            <thead>" & vbCrLf &
                "                                                            <tr align=""center"" class=""TableHead"">" & vbCrLf &
                "                                                                <th style=""padding: 5px;width: 2%; text-align: center"" >Sl#" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 6%;"" align=""center"" >Donor ID" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 7%;"" align=""center"" >Screening Code" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%;"" align=""left"" >Donor Type" & vbCrLf &
                "                                                                </th>" & vbCrLf & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%; display: none;"" align=""left"" >Donor Name" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 6%;"" align=""center"" >Blood Group" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th align=""center"" style='")
            literal.SetStaticString(1, "'>Blood Volume Collected" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%;"" align=""center"" >Haemoglobin" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%; white-space: normal;"" align=""left"">Back/Front types" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%;"" align=""left"" >Diagnosis" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%;"" align=""left"" >Physical Examination" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%;"" align=""left"" >Lab Technician" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th style=""padding: 5px; width: 8%;"" align=""left"">Recommendation" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                                <th align=""left"" style=""padding: 5px; white-space : normal;"" >Status" & vbCrLf &
                "                                                                </th>" & vbCrLf &
                "                                                            </tr>" & vbCrLf &
                "                                                                </thead>" & vbCrLf &
                "                                                    ")
            AddHandler literal.DataBinding, AddressOf HeaderLiteral_DataBinding
            Return literal
        End Function

        Public Sub HeaderLiteral_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(IIf(Request("Mode") = "N", "Display:none", "padding: 5px; width: 8%;"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildHeaderTemplate(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = BuildHeaderLiteral()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildRowStartLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                        <tr class=""TableData"" id=' ")
            literal.SetStaticString(1, "' style=""height: 30px; cursor: pointer;"">" & vbCrLf &
                "                                                            <td style=""width: 2%; padding: 5px;"" align=""center"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(2, vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf RowStartLiteral_DataBinding
            Return literal
        End Function

        Public Sub RowStartLiteral_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Server.HtmlEncode(System.Convert.ToString("SelectedDonorRow" & container.DataItem("ScreeningCode"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(1, Server.HtmlEncode(System.Convert.ToString(container.DataItem("SLNO"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHidSLno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSLno"
            AddHandler hidden.DataBinding, AddressOf HidSLno_DataBinding
            Return hidden
        End Function

        Public Sub HidSLno_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorIdLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 6%; padding: 5px;"" align=""center"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf DonorIdLiteral_DataBinding
            Return literal
        End Function

        Public Sub DonorIdLiteral_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Server.HtmlEncode(System.Convert.ToString(container.DataItem("DonorID"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHidDonorId() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDonorId"
            AddHandler hidden.DataBinding, AddressOf HidDonorId_DataBinding
            Return hidden
        End Function

        Public Sub HidDonorId_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("DonorID"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildScreeningCodeLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 7%; padding: 5px;"" align=""center"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                                ")
            AddHandler literal.DataBinding, AddressOf ScreeningCodeLiteral_DataBinding
            Return literal
        End Function

        Public Sub ScreeningCodeLiteral_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Server.HtmlEncode(System.Convert.ToString(container.DataItem("ScreeningCode"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHidScreeningCode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidScreeningCode"
            AddHandler hidden.DataBinding, AddressOf HidScreeningCode_DataBinding
            Return hidden
        End Function

        Public Sub HidScreeningCode_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = System.Convert.ToString(container.DataItem("ScreeningCode"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDetailsLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(12, 11)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px;"" align=""left"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(1, vbCrLf & "                                                            </td>" & vbCrLf & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px; display: none;"" align=""left"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(2, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 6%; padding: 5px;"" align=""center"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(3, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td align=""center"" style='")
            literal.SetStaticString(4, "'>" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(5, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px; padding-right: 2%;"" align=""center"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(6, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px; white-space: normal;"" align=""left"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(7, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px;"" align=""left"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(8, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px;"" align=""left"">" & vbCrLf &
                "                                                            <span class=""PhyRemarks"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(9, vbCrLf & "                                                </span>       " & vbCrLf &
                "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px;"" align=""left"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(10, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 10%; padding: 5px;"" align=""left"">" & vbCrLf &
                "                                                                ")
            literal.SetStaticString(11, vbCrLf & "                                                            </td>" & vbCrLf &
                "                                                            <td style=""width: 8%; padding: 5px; white-space: normal"" align=""left"">" & vbCrLf &
                "                                                                ")
            AddHandler literal.DataBinding, AddressOf DetailsLiteral_DataBinding
            Return literal
        End Function

        Public Sub DetailsLiteral_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Server.HtmlEncode(System.Convert.ToString(container.DataItem("DonorType"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(1, Server.HtmlEncode(System.Convert.ToString(container.DataItem("DonorName"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(2, Server.HtmlEncode(System.Convert.ToString(container.DataItem("BloodGroup"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(3, System.Convert.ToString(IIf(Request("Mode") = "N", "Display:none", "width: 8%; padding: 5px; padding-right: 2%;"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(4, System.Convert.ToString(Math.Round(container.DataItem("MaxBloodDrawn")), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(5, System.Convert.ToString(Math.Round(container.DataItem("Hemo"), 0), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(6, Server.HtmlEncode(System.Convert.ToString(container.DataItem("BFtypes"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(7, Server.HtmlEncode(System.Convert.ToString(container.DataItem("Diagonise"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(8, Server.HtmlEncode(System.Convert.ToString(container.DataItem("Bsc_Examremarks"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(9, Server.HtmlEncode(System.Convert.ToString(container.DataItem("LabTechnician"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(10, Server.HtmlEncode(System.Convert.ToString(container.DataItem("BleedingRecommendation"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildStatusLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 2)
            literal.SetStaticString(0, vbCrLf & "                                                                    ")
            literal.SetStaticString(1, ",")
            AddHandler literal.DataBinding, AddressOf StatusLiteral_DataBinding
            Return literal
        End Function

        Public Sub StatusLiteral_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, "Approved by " & Server.HtmlEncode(System.Convert.ToString(container.DataItem("DOC_NAME"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(1, Server.HtmlEncode(System.Convert.ToString(container.DataItem("DPC_DESC"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildStatusLabel() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            label.TemplateControl = Me
            CType(label, IAttributeAccessor).SetAttribute("style", "color: Green;")
            label.ID = "LBLstatus"
            Dim literal As DataBoundLiteralControl = BuildStatusLiteral()
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(literal)
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildItemTemplate(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(BuildRowStartLiteral())
            parser.AddParsedSubObject(BuildHidSLno())
            parser.AddParsedSubObject(BuildDonorIdLiteral())
            parser.AddParsedSubObject(BuildHidDonorId())
            parser.AddParsedSubObject(BuildScreeningCodeLiteral())
            parser.AddParsedSubObject(BuildHidScreeningCode())
            parser.AddParsedSubObject(BuildDetailsLiteral())
            parser.AddParsedSubObject(BuildStatusLabel())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildFooterTemplate(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </table>" & vbCrLf & "                                                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildRptScreenedDetailsApproved() As Repeater
            Dim rpt As New Repeater()
            rptScreenedDetailsApproved = rpt
            rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeaderTemplate))
            rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildItemTemplate))
            rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildFooterTemplate))
            rpt.ID = "rptScreenedDetailsApproved"
            Return rpt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildLBLnodataApproved() As Label
            Dim lbl As New Label()
            LBLnodataApproved = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.Text = "No Donors added for Bleeding"
            CType(lbl, IAttributeAccessor).SetAttribute("Style", "font-weight: bold;")
            lbl.ID = "LBLnodataApproved"
            lbl.ForeColor = System.Drawing.Color.Red
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildPRLeftDiv() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            PRLeftDiv = div
            div.TemplateControl = Me
            div.ID = "PRLeftDiv"
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19938, 274, True))
            parser.AddParsedSubObject(BuildRptScreenedDetailsApproved())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20212, 379, True))
            parser.AddParsedSubObject(BuildLBLnodataApproved())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20591, 256, True))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtDonorTypeSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtDonorTypeSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtDonorTypeSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Donor type")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorTypeCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.Align = "left"
            CType(cell, IAttributeAccessor).SetAttribute("style", "")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtDonorTypeSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtDonorIDSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtDonorIDSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtDonorIDSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Donor ID")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorIdCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtDonorIDSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtDonorNameSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtDonorNameSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%; display: none;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtDonorNameSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Donor Name")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorNameCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtDonorNameSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtBloodGroupSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtBloodGroupSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtBloodGroupSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Blood Group")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBloodGroupCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtBloodGroupSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtBleedingRefernceCodeSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtBleedingRefernceCodeSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtBleedingRefernceCodeSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Bleeding Code")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBleedingCodeCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtBleedingRefernceCodeSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtWholeBloodBagNoSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtWholeBloodBagNoSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtWholeBloodBagNoSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Whole Blood Bag #")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBagNoCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtWholeBloodBagNoSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtBloodVolumeInBagSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtBloodVolumeInBagSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtBloodVolumeInBagSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Blood Volume(ML)")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildVolumeCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtBloodVolumeInBagSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtBleedingApprovedDoctorSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtBleedingApprovedDoctorSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtBleedingApprovedDoctorSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Approved Doctor")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDoctorCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtBleedingApprovedDoctorSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtLabTechnicanSearch() As HtmlInputText
            Dim txt As New HtmlInputText()
            txtLabTechnicanSearch = txt
            CType(txt, IAttributeAccessor).SetAttribute("type", "text")
            CType(txt, IAttributeAccessor).SetAttribute("style", "margin-left: 3px; width: 90%;")
            txt.MaxLength = 30
            CType(txt, IAttributeAccessor).SetAttribute("tabindex", "17")
            txt.ID = "txtLabTechnicanSearch"
            CType(txt, IAttributeAccessor).SetAttribute("placeholder", "Lab Technican")
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildLabTechnicianCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim txt As HtmlInputText
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            txt = BuildTxtLabTechnicanSearch()
            parser.AddParsedSubObject(txt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnSearch() As Button
            Dim btn As New Button()
            btnSearch = btn
            btn.ApplyStyleSheetSkin(Me)
            CType(btn, IAttributeAccessor).SetAttribute("Style", "cursor: pointer; margin-top: -3px;")
            btn.ID = "btnSearch"
            btn.CssClass = "NewButton"
            btn.TabIndex = 21
            btn.Text = "Search"
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildSearchCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim btn As Button
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            btn = BuildBtnSearch()
            parser.AddParsedSubObject(btn)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnClose() As Button
            Dim btn As New Button()
            btnClose = btn
            btn.ApplyStyleSheetSkin(Me)
            CType(btn, IAttributeAccessor).SetAttribute("Style", "cursor: pointer; margin-top: -3px;")
            btn.ID = "btnClose"
            btn.CssClass = "NewButton"
            btn.TabIndex = 22
            btn.Text = "Clear"
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTxtInit() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            TxtInit = hidden
            hidden.ID = "TxtInit"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("style", "size: 10; width: 36px;")
            hidden.Name = "TxtInit"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildCloseCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            parser.AddParsedSubObject(BuildBtnClose())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            parser.AddParsedSubObject(BuildTxtInit())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildSearchCells(ByVal cells As HtmlTableCellCollection)
            cells.Add(BuildDonorTypeCell())
            cells.Add(BuildDonorIdCell())
            cells.Add(BuildDonorNameCell())
            cells.Add(BuildBloodGroupCell())
            cells.Add(BuildBleedingCodeCell())
            cells.Add(BuildBagNoCell())
            cells.Add(BuildVolumeCell())
            cells.Add(BuildDoctorCell())
            cells.Add(BuildLabTechnicianCell())
            cells.Add(BuildSearchCell())
            cells.Add(BuildCloseCell())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTDsearchControls() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TDsearchControls = row
            row.TemplateControl = Me
            row.ID = "TDsearchControls"
            BuildSearchCells(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildGridRowStyle(ByVal style As TableItemStyle)
            style.CssClass = "grdItemStyle"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildGridHeaderStyle(ByVal style As TableItemStyle)
            style.CssClass = "grdHeader"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildGridPagerSettings(ByVal settings As PagerSettings)
            settings.Mode = PagerButtons.NumericFirstLast
            settings.FirstPageText = "First"
            settings.NextPageText = "Next"
            settings.PreviousPageText = "Prev."
            settings.LastPageText = "Last"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildGridPagerStyle(ByVal style As TableItemStyle)
            style.CssClass = "pgr"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBleedingCodeField() As BoundField
            Dim field As New BoundField()
            field.DataField = "BleedingRefernceCode"
            field.HeaderText = "Bleeding Code"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBleededDateField() As BoundField
            Dim field As New BoundField()
            field.DataField = "BleededDate"
            field.HeaderText = "Bleeded Date"
            field.DataFormatString = "{0:dd/MM/yyyy}"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildScreeningCodeField() As BoundField
            Dim field As New BoundField()
            field.DataField = "ScreeningReferenceCode"
            field.HeaderText = "Screening Reference Code"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildScreenedDateField() As BoundField
            Dim field As New BoundField()
            field.DataField = "ScreenedDate"
            field.HeaderText = "Screened Date"
            field.DataFormatString = "{0:dd/MM/yyyy}"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorIdField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DonorID"
            field.HeaderText = "Donor ID"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DonorName"
            field.HeaderText = "Donor Name"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            field.Visible = False
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDonorTypeField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DonorType"
            field.HeaderText = "DonorType"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildGenderField() As BoundField
            Dim field As New BoundField()
            field.DataField = "Gender"
            field.HeaderText = "Gender"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBloodGroupField() As BoundField
            Dim field As New BoundField()
            field.DataField = "BloodGroup"
            field.HeaderText = "Blood Group"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBagNoField() As BoundField
            Dim field As New BoundField()
            field.DataField = "WholeBloodBagNo"
            field.HeaderText = "Whole Blood Bag #"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildVolumeField() As BoundField
            Dim field As New BoundField()
            field.DataField = "BloodVolumeInBag"
            field.HeaderText = "Blood Volume(ML)"
            field.DataFormatString = "{0:######}"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDoctorField() As BoundField
            Dim field As New BoundField()
            field.DataField = "BleedingApprovedDoctor"
            field.HeaderText = "Approved Doctor"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDepartmentField() As BoundField
            Dim field As New BoundField()
            field.DataField = "Department"
            field.HeaderText = "Department"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildLabTechnicianField() As BoundField
            Dim field As New BoundField()
            field.DataField = "LabTechnician"
            field.HeaderText = "Lab Technician"
            field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildImgEdit() As ImageButton
            Dim img As New ImageButton()
            img.TemplateControl = Me
            img.ApplyStyleSheetSkin(Me)
            img.ID = "imgEdit"
            img.ImageUrl = "../img/Edit.png"
            img.Width = New Unit(16.0R, UnitType.Pixel)
            img.ToolTip = "Edit"
            img.Height = New Unit(16.0R, UnitType.Pixel)
            CType(img, IAttributeAccessor).SetAttribute("Style", "border: none;")
            img.CommandName = "EditItem"
            AddHandler img.DataBinding, AddressOf ImgEdit_DataBinding
            Return img
        End Function

        Public Sub ImgEdit_DataBinding(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As IDataItemContainer
            Dim img As ImageButton = CType(sender, ImageButton)
            container = CType(img.BindingContainer, IDataItemContainer)
            img.CommandArgument = System.Convert.ToString(DataBinder.Eval(container, "DataItem.BleedingRefernceCode"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildEditTemplate(ByVal ctrl As Control)
            Dim img As ImageButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
            img = BuildImgEdit()
            parser.AddParsedSubObject(img)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildEditHeaderStyle(ByVal style As TableItemStyle)
            style.Width = New Unit(24.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildEditItemStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEditField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildEditTemplate), Nothing)
            BuildEditHeaderStyle(field.HeaderStyle)
            BuildEditItemStyle(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildColumns(ByVal columns As DataControlFieldCollection)
            columns.Add(BuildBleedingCodeField())
            columns.Add(BuildBleededDateField())
            columns.Add(BuildScreeningCodeField())
            columns.Add(BuildScreenedDateField())
            columns.Add(BuildDonorIdField())
            columns.Add(BuildDonorNameField())
            columns.Add(BuildDonorTypeField())
            columns.Add(BuildGenderField())
            columns.Add(BuildBloodGroupField())
            columns.Add(BuildBagNoField())
            columns.Add(BuildVolumeField())
            columns.Add(BuildDoctorField())
            columns.Add(BuildDepartmentField())
            columns.Add(BuildLabTechnicianField())
            columns.Add(BuildEditField())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildGrdCampDetails() As GridView
            Dim grid As New GridView()
            grdCampDetails = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdCampDetails"
            grid.BorderStyle = BorderStyle.None
            grid.CellSpacing = 0
            grid.CellPadding = 4
            grid.AllowPaging = True
            grid.AutoGenerateColumns = False
            grid.CssClass = " CommonTable dataTable"
            grid.PageSize = 14
            grid.GridLines = GridLines.None
            grid.Width = New Unit(100.0R, UnitType.Percentage)
            BuildGridRowStyle(grid.RowStyle)
            BuildGridHeaderStyle(grid.HeaderStyle)
            BuildGridPagerSettings(grid.PagerSettings)
            BuildGridPagerStyle(grid.PagerStyle)
            BuildColumns(grid.Columns)
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnRegistration() As HtmlInputButton
            Dim btn As New HtmlInputButton()
            btnRegistration = btn
            btn.TemplateControl = Me
            btn.ID = "btnRegistration"
            CType(btn, IAttributeAccessor).SetAttribute("type", "button")
            btn.Value = "Save"
            CType(btn, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(btn, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 50px;")
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnViewBleededDetails() As HtmlInputButton
            Dim btn As New HtmlInputButton()
            btnViewBleededDetails = btn
            btn.TemplateControl = Me
            btn.ID = "btnViewBleededDetails"
            CType(btn, IAttributeAccessor).SetAttribute("type", "button")
            CType(btn, IAttributeAccessor).SetAttribute("title", "Click to view bleeded donors")
            btn.Value = "View Bleeded details"
            CType(btn, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(btn, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 129px;")
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnAddNew() As HtmlInputButton
            Dim btn As New HtmlInputButton()
            btnAddNew = btn
            btn.TemplateControl = Me
            btn.ID = "btnAddNew"
            CType(btn, IAttributeAccessor).SetAttribute("type", "button")
            CType(btn, IAttributeAccessor).SetAttribute("title", "Click to add bleeding details")
            btn.Visible = False
            btn.Value = "Add bleeding details"
            CType(btn, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(btn, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 142px;")
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnRegClose() As HtmlInputButton
            Dim btn As New HtmlInputButton()
            btnRegClose = btn
            btn.TemplateControl = Me
            btn.ID = "btnRegClose"
            CType(btn, IAttributeAccessor).SetAttribute("type", "button")
            CType(btn, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(btn, IAttributeAccessor).SetAttribute("accesskey", "O")
            CType(btn, IAttributeAccessor).SetAttribute("title", "Click to close")
            btn.Value = "Close [Alt+O]"
            CType(btn, IAttributeAccessor).SetAttribute("style", "height: 35px; width: 90px;")
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHidHeight() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidHeight = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidHeight"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildHidMode() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidMode = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidMode"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildUpdatePanelContent(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20847, 1194, True))
            parser.AddParsedSubObject(BuildPRLeftDiv())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22041, 561, True))
            parser.AddParsedSubObject(BuildTDsearchControls())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22602, 350, True))
            parser.AddParsedSubObject(BuildGrdCampDetails())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22952, 453, True))
            parser.AddParsedSubObject(BuildBtnRegistration())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(BuildBtnViewBleededDetails())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(BuildBtnAddNew())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(BuildBtnRegClose())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                             "))
            parser.AddParsedSubObject(BuildHidHeight())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             "))
            parser.AddParsedSubObject(BuildHidMode())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildUPDpanel() As UpdatePanel
            Dim panel As New UpdatePanel()
            UPDpanel = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildUpdatePanelContent))
            panel.ID = "UPDpanel"
            TryCast(CObj(panel), IAttributeAccessor)?.SetAttribute("style", "width: 100%; height : 100%; box-sizing: border-box; ")
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildBtnCloseImgUpload() As HtmlInputSubmit
            Dim btn As New HtmlInputSubmit()
            btnCloseImgUpload = btn
            CType(btn, IAttributeAccessor).SetAttribute("type", "submit")
            CType(btn, IAttributeAccessor).SetAttribute("class", "NewButton")
            btn.ID = "btnCloseImgUpload"
            btn.Value = "Back"
            CType(btn, IAttributeAccessor).SetAttribute("style", "display: none; right: 3%; position: absolute; margin-top: 6px")
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildForm1() As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildScriptManager1())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23405, 340, True))
            parser.AddParsedSubObject(BuildUPDpanel())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildBtnCloseImgUpload())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <iframe id=""divPhotoCapture"" style=""padding: 0px 0px 0px 0px; display: none;""></iframe>" & vbCrLf & "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As bloodbank_recordbleedingprocess_aspx)
            Me.InitializeCulture()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            parser.AddParsedSubObject(BuildHead())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23745, 458, True))
            parser.AddParsedSubObject(BuildDivPatientTitle())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildForm1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            Me.BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -112965576
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
