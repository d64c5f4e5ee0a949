Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class labresult_addendumentry_aspx
    Inherits Global.LabResult_AddendumEntry
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/LabResult/AddendumEntry.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/LabResult/AddendumEntry.aspx"
            dependencies(1) = "~/LabResult/AddendumEntry.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As UpdateProgress = New UpdateProgress()
        Me.divLoadMessage = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivPtno() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divPtno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divPtno"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivPtName() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divPtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divPtName"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivPtAge() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divPtAge = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divPtAge"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivPtype() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivPtype = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivPtype"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivBillNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divBillNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divBillNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivSample() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divSample = ctrl
        ctrl.ID = "divSample"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDvSample() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DvSample = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DvSample"
        Dim ctrlDivSample As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                        Sample #</div>" & vbCrLf & "                                    "))
        ctrlDivSample = Me.__BuildControldivSample()
        parser.AddParsedSubObject(ctrlDivSample)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSex() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidSex = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSex"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDayAge() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidDayAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDayAge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidMothAge() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidMothAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidMothAge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidYearAge() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidYearAge = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidYearAge"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRefDoctor() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidRefDoctor = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRefDoctor"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSalutation() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidSalutation = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSalutation"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidAecNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidAecNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAecNo"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivDoctor() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divDoctor = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivpatType() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivpatType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivpatType"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 6px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivRefDoctor() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divRefDoctor = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divRefDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivHospital() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divHospital = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divHospital"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivWorkListNo() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divWorkListNo = ctrl
        ctrl.ID = "divWorkListNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("tyle", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivworkList() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.DivworkList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivworkList"
        Dim ctrlDivWorkListNo As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                        Worklist #</div>" & vbCrLf & "                                    "))
        ctrlDivWorkListNo = Me.__BuildControldivWorkListNo()
        parser.AddParsedSubObject(ctrlDivWorkListNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBmcCnt() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidBmcCnt = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBmcCnt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBmcSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidBmcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBmcSlno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidPdCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidPdCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPdCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidPdcodeSub() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidPdcodeSub = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPdcodeSub"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidPgCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidPgCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPgCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidReptype() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidReptype = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidReptype"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSmcSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidSmcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidSmcSlno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBillDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidBillDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidBillDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblProcedure() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        Me.lblProcedure = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblProcedure"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidFormCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidFormCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidFormCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtLtName() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        Me.txtLtName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        ctrl.Disabled = True
        ctrl.ID = "txtLtName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidLtCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hidLtCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidLtCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlckAddendum() As Global.CKEditor.NET.CKEditorControl
        Dim ctrl As Global.CKEditor.NET.CKEditorControl = New Global.CKEditor.NET.CKEditorControl()
        Me.ckAddendum = ctrl
        CType(ctrl, Control).TemplateControl = Me
        CType(ctrl, Control).ApplyStyleSheetSkin(Me)
        CType(ctrl, Control).ID = "ckAddendum"
        CType(ctrl, WebControl).CssClass = "Mandatory"
        Dim editorHeight As Unit = New Unit(270.0R, UnitType.Pixel)
        ctrl.Height = editorHeight
        ctrl.BasePath = "~/ckeditor"
        ctrl.ExtraPlugins = "font,justify,indentblock"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBtnTempSaveButton() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.BtnTempSaveButton = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "BtnTempSaveButton"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnMode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnSave"
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "S")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left")
        ctrl.Value = "Save [Alt+S]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Save")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton  BtnStyle eventSave")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnLoad() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnLoad = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton NButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 40px; display: none")
        ctrl.ID = "btnLoad"
        ctrl.Value = "Save"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrint() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnPrint = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "P")
        ctrl.ID = "btnPrint"
        ctrl.Value = "Print[Alt+P]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Print Result")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle eventPreview")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnclose() As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        Me.btnclose = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnclose"
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        ctrl.Value = "Close [Alt+O]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Close Window")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton BtnStyle eventNew")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim ctrlDivPtno As HtmlGenericControl
        Dim ctrlHidYearAge, ctrlHidRefDoctor, ctrlHidSalutation, ctrlHidAecNo As HtmlInputHidden
        Dim ctrlDivDoctor, ctrlDivpatType, ctrlDivRefDoctor, ctrlDivHospital, ctrlDivworkList As HtmlGenericControl
        Dim ctrlHidBmcCnt As HtmlInputHidden
        Dim ctrlDivPtName As HtmlGenericControl
        Dim ctrlHidBmcSlno, ctrlHidPdCode, ctrlHidPdcodeSub, ctrlHidPgCode, ctrlHidReptype, ctrlHidSmcSlno, ctrlHidBillDate As HtmlInputHidden
        Dim ctrlLblProcedure As HtmlGenericControl
        Dim ctrlHidFormCode As HtmlInputHidden
        Dim ctrlTxtLtName As HtmlInputText
        Dim ctrlDivPtAge As HtmlGenericControl
        Dim ctrlHidLtCode As HtmlInputHidden
        Dim ctrlCkAddendum As Global.CKEditor.NET.CKEditorControl
        Dim ctrlBtnTempSave As HtmlInputButton
        Dim ctrlHdnMode As HtmlInputHidden
        Dim ctrlBtnSave, ctrlBtnLoad, ctrlBtnPrint, ctrlBtnClose As HtmlInputButton
        Dim ctrlDivPtype, ctrlDivBillNo, ctrlDvSample As HtmlGenericControl
        Dim ctrlHidSex, ctrlHidDayAge, ctrlHidMothAge As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1000, True))
        ctrlDivPtno = Me.__BuildControldivPtno()
        parser.AddParsedSubObject(ctrlDivPtno)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1000, 280, True))
        ctrlDivPtName = Me.__BuildControldivPtName()
        parser.AddParsedSubObject(ctrlDivPtName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""width: 38%;"">" & vbCrLf & "                                <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Gender/Age</div>" & vbCrLf & "                                "))
        ctrlDivPtAge = Me.__BuildControldivPtAge()
        parser.AddParsedSubObject(ctrlDivPtAge)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlDivPtype = Me.__BuildControlDivPtype()
        parser.AddParsedSubObject(ctrlDivPtype)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1280, 280, True))
        ctrlDivBillNo = Me.__BuildControldivBillNo()
        parser.AddParsedSubObject(ctrlDivBillNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctrlDvSample = Me.__BuildControlDvSample()
        parser.AddParsedSubObject(ctrlDvSample)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidSex = Me.__BuildControlhidSex()
        parser.AddParsedSubObject(ctrlHidSex)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidDayAge = Me.__BuildControlhidDayAge()
        parser.AddParsedSubObject(ctrlHidDayAge)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidMothAge = Me.__BuildControlhidMothAge()
        parser.AddParsedSubObject(ctrlHidMothAge)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidYearAge = Me.__BuildControlhidYearAge()
        parser.AddParsedSubObject(ctrlHidYearAge)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidRefDoctor = Me.__BuildControlhidRefDoctor()
        parser.AddParsedSubObject(ctrlHidRefDoctor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidSalutation = Me.__BuildControlhidSalutation()
        parser.AddParsedSubObject(ctrlHidSalutation)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlHidAecNo = Me.__BuildControlhidAecNo()
        parser.AddParsedSubObject(ctrlHidAecNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Doctor</div>" & vbCrLf & "                                "))
        ctrlDivDoctor = Me.__BuildControldivDoctor()
        parser.AddParsedSubObject(ctrlDivDoctor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctrlDivpatType = Me.__BuildControlDivpatType()
        parser.AddParsedSubObject(ctrlDivpatType)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1560, 285, True))
        ctrlDivRefDoctor = Me.__BuildControldivRefDoctor()
        parser.AddParsedSubObject(ctrlDivRefDoctor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Billed Hospital/Clinic</div>" & vbCrLf & "                                "))
        ctrlDivHospital = Me.__BuildControldivHospital()
        parser.AddParsedSubObject(ctrlDivHospital)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        ctrlDivworkList = Me.__BuildControlDivworkList()
        parser.AddParsedSubObject(ctrlDivworkList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "                "))
        ctrlHidBmcCnt = Me.__BuildControlhidBmcCnt()
        parser.AddParsedSubObject(ctrlHidBmcCnt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidBmcSlno = Me.__BuildControlhidBmcSlno()
        parser.AddParsedSubObject(ctrlHidBmcSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidPdCode = Me.__BuildControlhidPdCode()
        parser.AddParsedSubObject(ctrlHidPdCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidPdcodeSub = Me.__BuildControlhidPdcodeSub()
        parser.AddParsedSubObject(ctrlHidPdcodeSub)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidPgCode = Me.__BuildControlhidPgCode()
        parser.AddParsedSubObject(ctrlHidPgCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidReptype = Me.__BuildControlhidReptype()
        parser.AddParsedSubObject(ctrlHidReptype)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidSmcSlno = Me.__BuildControlhidSmcSlno()
        parser.AddParsedSubObject(ctrlHidSmcSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        ctrlHidBillDate = Me.__BuildControlhidBillDate()
        parser.AddParsedSubObject(ctrlHidBillDate)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1845, 367, True))
        ctrlLblProcedure = Me.__BuildControllblProcedure()
        parser.AddParsedSubObject(ctrlLblProcedure)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2212, 313, True))
        ctrlHidFormCode = Me.__BuildControlhidFormCode()
        parser.AddParsedSubObject(ctrlHidFormCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <span>Lab Technician</span>" & vbCrLf & "                                    "))
        ctrlTxtLtName = Me.__BuildControltxtLtName()
        parser.AddParsedSubObject(ctrlTxtLtName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        ctrlHidLtCode = Me.__BuildControlhidLtCode()
        parser.AddParsedSubObject(ctrlHidLtCode)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2525, 326, True))
        ctrlCkAddendum = Me.__BuildControlckAddendum()
        parser.AddParsedSubObject(ctrlCkAddendum)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2851, 383, True))
        ctrlBtnTempSave = Me.__BuildControlBtnTempSaveButton()
        parser.AddParsedSubObject(ctrlBtnTempSave)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ctrlHdnMode = Me.__BuildControlhdnMode()
        parser.AddParsedSubObject(ctrlHdnMode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ctrlBtnSave = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(ctrlBtnSave)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        ctrlBtnLoad = Me.__BuildControlbtnLoad()
        parser.AddParsedSubObject(ctrlBtnLoad)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ctrlBtnPrint = Me.__BuildControlbtnPrint()
        parser.AddParsedSubObject(ctrlBtnPrint)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        ctrlBtnClose = Me.__BuildControlbtnclose()
        parser.AddParsedSubObject(ctrlBtnClose)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "BtnTempSaveButton"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control5()
        __ctrl.Add(trigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpd1() As UpdatePanel
        Dim ctrl As UpdatePanel = New UpdatePanel()
        Me.Upd1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        ctrl.ID = "Upd1"
        Me.__BuildControl__control4(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As HtmlForm = New HtmlForm()
        Me.form1 = ctrl
        ctrl.ID = "form1"
        Dim ctrlScriptManager As ScriptManager
        Dim ctrlLoadMessage As UpdateProgress
        Dim ctrlUpdatePanel As UpdatePanel
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctrlScriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(ctrlScriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctrlLoadMessage = Me.__BuildControldivLoadMessage()
        parser.AddParsedSubObject(ctrlLoadMessage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctrlUpdatePanel = Me.__BuildControlUpd1()
        parser.AddParsedSubObject(ctrlUpdatePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As labresult_addendumentry_aspx)
        Me.InitializeCulture()
        Dim ctrlForm As HtmlForm = Me.__BuildControlform1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(ctrlForm)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 3234, 7270, True)
        __w.Write(HttpUtility.HtmlEncode(Request("Result")))
        Me.WriteUTF8ResourceString(__w, 10504, 5848, True)
        __w.Write(sAllowedTypes)
        Me.WriteUTF8ResourceString(__w, 16352, 9071, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1104537922
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
