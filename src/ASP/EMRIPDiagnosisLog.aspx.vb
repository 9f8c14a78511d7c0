' Builds the control tree for the diagnosis log page at ~/EMR/EMRIPDiagnosisLog.aspx and stores
' each named control in the fields of the EMR_EMRIPDiagnosisLog base class. FrameworkInitialize
' first registers a string resource, loaded once by the constructor, then calls
' __BuildControlTree. That method nests form1, which holds ScriptManager1, the divLoadMessage
' progress block and UpdatePanel1. The panel's content template holds the search inputs, the
' patient header labels and the RptrIPDiagLog repeater. Each repeater row pairs a visible cell
' with a hidden input carrying the same column, and both are filled by DataBinding handlers from
' the bound row. The Search and Clear buttons are asynchronous triggers, so their ServerClick
' postbacks refresh only the panel.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class emr_emripdiagnosislog_aspx
        Inherits Global.EMR_EMRIPDiagnosisLog
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance in the application domain. It becomes True once the first
        ''' constructor has loaded the string resource and the file dependencies, so later instances
        ''' reuse those shared values instead of reloading them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource with the long static markup runs. FrameworkInitialize
        ''' registers it with SetStringResourcePointer, and the CreateResourceBasedLiteralControl
        ''' calls then slice it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the .aspx and .aspx.vb paths. Each instance adds it in
        ''' FrameworkInitialize, which ties the page to both files as dependencies.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The base constructor must run before the virtual path is set and the resource is
            ' read, because both calls act on the page object it sets up.
            MyBase.New()
            ' App-relative path of this page; the framework resolves ~ and relative references for
            ' this page against it.
            Me.AppRelativeVirtualPath = "~/EMR/EMRIPDiagnosisLog.aspx"
            ' Only a constructor that finds the flag still False reads the resource and
            ' dependencies; every later instance skips straight past this block.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' A VB array bound of 1 gives two elements, indexes 0 and 1, one for each path
                ' assigned below.
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/EMRIPDiagnosisLog.aspx"
                dependencies(1) = "~/EMR/EMRIPDiagnosisLog.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared values have been assigned.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returning False turns off name-based wiring of methods such as Page_Load. Page events in
        ''' the base class therefore run only if they are attached explicitly, for example with
        ''' Handles.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Creates the page's ScriptManager. __BuildControlform1 adds it before divLoadMessage and
        ''' UpdatePanel1, because ASP.NET AJAX controls need a ScriptManager that appears earlier on
        ''' the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top:28px"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            Me.divLoadMessage = ctrl
            ' The template is wrapped in a delegate and built only when the UpdateProgress
            ' instantiates it, not at this point.
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblFortxtPatientID() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.lblFortxtPatientID = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("for", "txtPatientID")
            ctrl.ID = "lblFortxtPatientID"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Patient ID" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtPatientID = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtPatientID"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientID"
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 58%")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblFortxtPatientName() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.lblFortxtPatientName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("for", "txtPatientName")
            ctrl.ID = "lblFortxtPatientName"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Patient Name" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientName() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtPatientName = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtPatientName"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientName"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:70%;")
            ctrl.MaxLength = 60
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient Name")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDateFrom() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtDateFrom = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtDateFrom"
            ctrl.ID = "txtDateFrom"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:68px;margin-left:2px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDateTo() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtDateTo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtDateTo"
            ctrl.ID = "txtDateTo"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:68px;margin-left:2px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As HtmlInputSubmit
            Dim ctrl As New HtmlInputSubmit()
            Me.btnSearch = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            ctrl.ID = "btnSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95px;font-size: 12px; margin-bottom: 10px;")
            ctrl.Value = "Search [Alt+R]"
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "r")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnClear = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnClear"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95px; margin-left: 5px; font-size: 12px;")
            ctrl.Value = "Clear [Alt+C]"
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "c")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblpatNo() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.lblpatNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblpatNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 90px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Patient No:" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatNo() As Label
            Dim ctrl As New Label()
            Me.txtPatNo = ctrl
            ctrl.TemplateControl = Me
            ' Applies the page theme's skin for Label before the border style is added, so the
            ' attribute set below sits on top of the skin settings.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPatNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-style: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblPatName() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.lblPatName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblPatName"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 90px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Patient Name:" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatName() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.txtPatName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPatName"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-style: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblSex() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.lblSex = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblSex"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 90px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Sex:" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSex() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.txtSex = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSex"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-style: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblAge() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.lblAge = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 90px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Age:" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAge() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.txtAge = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-style: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDoCode() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.txtDoCode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtDoCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-style: none;display:none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMtbslno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnMtbslno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMtbslno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 2175, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr class=""ClassPIdImmuno"">" & vbCrLf & "                                    <td class=""tblRwIndx"" style=""width: 2%"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%"">" & vbCrLf & "                                        " & vbCrLf & "                                           ")
            ctrl.SetStaticString(2, vbCrLf & "                                             ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control6
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills this row's two bound strings. BindingContainer is the RepeaterItem that holds the
        ''' template controls; if the control is placed anywhere else, the CType cast throws
        ''' InvalidCastException.
        ''' </summary>
        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' ItemIndex counts from 0, so the first row shows "1" and the row with ItemIndex 2
            ' shows "3".
            target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
            ' DataItem is indexed by name through late binding, so each bound item must have a
            ' default member that takes a column name, and the PT_NO column must exist in the
            ' data.
            target.SetDataBoundString(1, Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPatNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control7
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the raw PT_NO text into the hidden input. Convert.ToString turns Nothing or
        ''' DBNull.Value into an empty string, so a missing number posts as "".
        ''' </summary>
        Public Sub __DataBinding__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                           " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 20%"">" & vbCrLf & "                                        " & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                             ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control8
            Return ctrl
        End Function

        ''' <summary>
        ''' Puts PTC_PTNAME into the name cell, converted with the current culture.
        ''' </summary>
        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("PTC_PTNAME"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPatName"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control9
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the same PTC_PTNAME value as the visible cell, so the text and the hidden value
        ''' always come from one column.
        ''' </summary>
        Public Sub __DataBinding__control9(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PTC_PTNAME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;width: 10%"">" & vbCrLf & "                                        " & vbCrLf & "                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                             ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control10
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes ICD_CODE into the code cell.
        ''' </summary>
        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("ICD_CODE"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnICDCode"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control11
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the raw ICD_CODE in the row's hidden input.
        ''' </summary>
        Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("ICD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                         " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;width:23%"">" & vbCrLf & "                                        " & vbCrLf & "                                         ")
            ctrl.SetStaticString(1, vbCrLf & "                                           ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control12
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes ICC_DESC into the description cell.
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("ICC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnICCDesc"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the raw ICC_DESC in the row's hidden input.
        ''' </summary>
        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("ICC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                       <td style=""text-align: left;width: 10%"">" & vbCrLf & "                                    " & vbCrLf & "                                         ")
            ctrl.SetStaticString(1, vbCrLf & "                                           ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control14
            Return ctrl
        End Function

        ''' <summary>
        ''' The column is compared with "1" through late binding. A value equal to "1" shows
        ''' "Principal" and anything else shows "Secondary". IIf evaluates both branch values before
        ''' it picks one.
        ''' </summary>
        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("PRIMARY") = "1", "Principal", "Secondary"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPrimary"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores PRIMARY unmapped, so code reading this input sees the column's own value rather
        ''' than its display text.
        ''' </summary>
        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("PRIMARY"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td style=""text-align: left;width: 10%"">             " & vbCrLf & "                                         " & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                           ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control16
            Return ctrl
        End Function

        ''' <summary>
        ''' An ODN_REPORT value equal to "1" shows "Provisional" and any other value shows "Final",
        ''' using the same late-bound comparison as the PRIMARY cell.
        ''' </summary>
        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("ODN_REPORT") = "1", "Provisional", "Final"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnODNReport"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores ODN_REPORT unmapped in the row's hidden input.
        ''' </summary>
        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("ODN_REPORT"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;width: 10%"">" & vbCrLf & "                                        " & vbCrLf & "                                          ")
            ctrl.SetStaticString(1, vbCrLf & "                                             ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control18
            Return ctrl
        End Function

        ''' <summary>
        ''' A value equal to the literal "01/01/8000 23:59:59" leaves the cell blank; any other
        ''' value goes through Format with "dd/MM/yyyy hh:mm:ss tt". That pattern uses a 12-hour
        ''' clock plus the culture's AM/PM designator, so 14:05:09 shows as 02:05:09 PM, and "/"
        ''' becomes the culture's date separator. IIf runs Format even when the blank branch is
        ''' chosen.
        ''' </summary>
        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("ENTRY_DATE") = "01/01/8000 23:59:59", "", Format(container.DataItem("ENTRY_DATE"), "dd/MM/yyyy hh:mm:ss tt")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnEntryDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
            Return ctrl
        End Function

        ''' <summary>
        ''' Converts the raw ENTRY_DATE with the current culture. The hidden value therefore follows
        ''' the server culture's default date layout, not the dd/MM/yyyy pattern of the visible
        ''' cell.
        ''' </summary>
        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("ENTRY_DATE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                             " & vbCrLf & "                                    </td>    " & vbCrLf & "                                    " & vbCrLf & "                                        <td style=""width: 5%"">" & vbCrLf & "                                        " & vbCrLf & "                                          ")
            ctrl.SetStaticString(1, vbCrLf & "                                           ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes USC_NAME into the last cell of the row.
        ''' </summary>
        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("USC_NAME"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnUser"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control21
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the raw USC_NAME in the row's hidden input.
        ''' </summary>
        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("USC_NAME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal container As Control)
            Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control6()
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(rowStart)
            Dim patNoHidden As HtmlInputHidden = Me.__BuildControl__control7()
            parser.AddParsedSubObject(patNoHidden)
            Dim patNameCell As DataBoundLiteralControl = Me.__BuildControl__control8()
            parser.AddParsedSubObject(patNameCell)
            Dim patNameHidden As HtmlInputHidden = Me.__BuildControl__control9()
            parser.AddParsedSubObject(patNameHidden)
            Dim icdCodeCell As DataBoundLiteralControl = Me.__BuildControl__control10()
            parser.AddParsedSubObject(icdCodeCell)
            Dim icdCodeHidden As HtmlInputHidden = Me.__BuildControl__control11()
            parser.AddParsedSubObject(icdCodeHidden)
            Dim iccDescCell As DataBoundLiteralControl = Me.__BuildControl__control12()
            parser.AddParsedSubObject(iccDescCell)
            Dim iccDescHidden As HtmlInputHidden = Me.__BuildControl__control13()
            parser.AddParsedSubObject(iccDescHidden)
            Dim primaryCell As DataBoundLiteralControl = Me.__BuildControl__control14()
            parser.AddParsedSubObject(primaryCell)
            Dim primaryHidden As HtmlInputHidden = Me.__BuildControl__control15()
            parser.AddParsedSubObject(primaryHidden)
            Dim reportCell As DataBoundLiteralControl = Me.__BuildControl__control16()
            parser.AddParsedSubObject(reportCell)
            Dim reportHidden As HtmlInputHidden = Me.__BuildControl__control17()
            parser.AddParsedSubObject(reportHidden)
            Dim entryDateCell As DataBoundLiteralControl = Me.__BuildControl__control18()
            parser.AddParsedSubObject(entryDateCell)
            Dim entryDateHidden As HtmlInputHidden = Me.__BuildControl__control19()
            parser.AddParsedSubObject(entryDateHidden)
            Dim userCell As DataBoundLiteralControl = Me.__BuildControl__control20()
            parser.AddParsedSubObject(userCell)
            Dim userHidden As HtmlInputHidden = Me.__BuildControl__control21()
            parser.AddParsedSubObject(userHidden)
            ' Closes the user cell and the tr, ending the row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             " & vbCrLf & "                                    </td>                                 " & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           " & vbCrLf & "                                </tbody> </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptrIPDiagLog() As Repeater
            Dim ctrl As New Repeater()
            Me.RptrIPDiagLog = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control5))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22))
            ctrl.ID = "RptrIPDiagLog"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivIPDiagLogMsg() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivIPDiagLogMsg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivIPDiagLogMsg"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2175, 900, True))
            Dim patientIdLabel As HtmlGenericControl = Me.__BuildControllblFortxtPatientID()
            parser.AddParsedSubObject(patientIdLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim patientIdInput As HtmlInputText = Me.__BuildControltxtPatientID()
            parser.AddParsedSubObject(patientIdInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td colspan=""2"" nowrap=""nowrap"" class=""style1"" width=""30%"">" & vbCrLf & "                             "))
            Dim patientNameLabel As HtmlGenericControl = Me.__BuildControllblFortxtPatientName()
            parser.AddParsedSubObject(patientNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim patientNameInput As HtmlInputText = Me.__BuildControltxtPatientName()
            parser.AddParsedSubObject(patientNameInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & vbCrLf & vbCrLf & "                        <td nowrap=""nowrap"" class=""style2"" style=""width:10%"">From"))
            Dim dateFromInput As HtmlInputText = Me.__BuildControltxtDateFrom()
            parser.AddParsedSubObject(dateFromInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td nowrap=""nowrap"" style=""width:10%"">To"))
            Dim dateToInput As HtmlInputText = Me.__BuildControltxtDateTo()
            parser.AddParsedSubObject(dateToInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & vbCrLf & "                        <td rowspan=""3"" style=""padding-top: 15px;"">" & vbCrLf & "                         " & vbCrLf & "                            "))
            Dim searchButton As HtmlInputSubmit = Me.__BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            "))
            Dim clearButton As HtmlInputButton = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            ' This resource slice sits between the search buttons and the patient header, so it
            ' has to close the search table markup and open the header block that the later
            ' literal closes with its /div tags.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3075, 288, True))
            Dim patNoLabel As HtmlGenericControl = Me.__BuildControllblpatNo()
            parser.AddParsedSubObject(patNoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                        "))
            Dim patNoValue As Label = Me.__BuildControltxtPatNo()
            parser.AddParsedSubObject(patNoValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                         " & vbCrLf & "                    "))
            Dim patNameLabel As HtmlGenericControl = Me.__BuildControllblPatName()
            parser.AddParsedSubObject(patNameLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                          "))
            Dim patNameValue As HtmlGenericControl = Me.__BuildControltxtPatName()
            parser.AddParsedSubObject(patNameValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           " & vbCrLf & "                         "))
            Dim sexLabel As HtmlGenericControl = Me.__BuildControllblSex()
            parser.AddParsedSubObject(sexLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "               " & vbCrLf & "                       "))
            Dim sexValue As HtmlGenericControl = Me.__BuildControltxtSex()
            parser.AddParsedSubObject(sexValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
            Dim ageLabel As HtmlGenericControl = Me.__BuildControllblAge()
            parser.AddParsedSubObject(ageLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 " & vbCrLf & "                     "))
            Dim ageValue As HtmlGenericControl = Me.__BuildControltxtAge()
            parser.AddParsedSubObject(ageValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                      "))
            Dim doctorCodeValue As HtmlGenericControl = Me.__BuildControltxtDoCode()
            parser.AddParsedSubObject(doctorCodeValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "            <div>" & vbCrLf & vbCrLf & "              " & vbCrLf & "                   "))
            Dim mtbSlNoHidden As HtmlInputHidden = Me.__BuildControlhdnMtbslno()
            parser.AddParsedSubObject(mtbSlNoHidden)
            ' DivIPDiagLog is plain markup, not a server control, so code can reach it only from
            ' the client; the repeater and the message div sit inside it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""DivIPDiagLog"" style=""width: 100%;""  class=""LGBorder LGShadow"">" & vbCrLf & "                      " & vbCrLf & "                        "))
            Dim diagLogRepeater As Repeater = Me.__BuildControlRptrIPDiagLog()
            parser.AddParsedSubObject(diagLogRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          "))
            Dim diagLogMessage As HtmlGenericControl = Me.__BuildControlDivIPDiagLogMsg()
            parser.AddParsedSubObject(diagLogMessage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "             " & vbCrLf & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "           "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnSearch"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnClear"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal triggers As UpdatePanelTriggerCollection)
            Dim searchTrigger As AsyncPostBackTrigger = Me.__BuildControl__control24()
            triggers.Add(searchTrigger)
            Dim clearTrigger As AsyncPostBackTrigger = Me.__BuildControl__control25()
            triggers.Add(clearTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            Me.UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            ctrl.ID = "UpdatePanel1"
            ' Triggers are added before the panel is returned, so they are already in place when
            ' the form adds the panel to the tree.
            Me.__BuildControl__control23(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          "))
            progress = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          "))
            panel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As emr_emripdiagnosislog_aspx)
            ' Runs before any control is created, so any culture it sets already applies when the
            ' page's controls are built.
            Me.InitializeCulture()
            Dim form As HtmlForm
            Dim parser As IParserAccessor = CType(page, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3363, 7036, True))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of the form, query string or cookies
            ' raise HttpRequestValidationException when a value looks like markup or script.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 279370097
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
