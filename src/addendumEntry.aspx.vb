Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.IO
Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.Core

Partial Public Class LabResult_AddendumEntry
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shows the bill and patient header for one lab procedure result, and lets a user enter, save
    ''' and print a rich-text addendum for it. On the first load, Page_Load sets up the editor
    ''' toolbar. LoadRights then caches the user's menu rights in ViewState and shows or hides the
    ''' worklist and sample sections from lab parameters. LoadLabResult fills labels and hidden
    ''' fields from query-string and session values. Hidden fields carry state across postbacks:
    ''' hidAecNo starts at 0, is replaced by an existing addendum number, and is refreshed after
    ''' each save, while the print handler builds its data from the hidden fields set during load.
    ''' </summary>
    Dim _labBLL As New LabResultBLL
    Dim _genFun As New GenFunction
    Public sAllowedTypes As String

#Region " Page Events"
    ''' <summary>
    ''' The session check runs on every request, but setup runs only on the first request, so
    ''' postbacks keep the editor text and hidden fields from view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Put user code to initialize the page here

        _genFun.CheckSession()

        If Page.IsPostBack = False Then

            ' Zero means no addendum has been found yet; LoadLabResult replaces it when one
            ' exists, and SaveAddendumData sends this value as Aec_No.
            hidAecNo.Value = 0


            ' Each string array becomes one toolbar group in the editor, and "-" entries separate
            ' buttons within a group.
            Dim toolbarItems As New Collections.ArrayList()
            toolbarItems.Add(New String() {"Bold", "Italic", "Underline", "Strike", "-", "Subscript", "Superscript"})
            toolbarItems.Add(New String() {"JustifyLeft", "JustifyCenter", "JustifyRight", "JustifyBlock"})
            toolbarItems.Add(New String() {"Styles", "Format", "Font", "FontSize"})
            toolbarItems.Add(New String() {"TextColor", "BGColor"})
            toolbarItems.Add(New String() {"NumberedList", "BulletedList", "-", "Outdent", "Indent", "Blockquote", "CreateDiv", "IndentBlock"})
            ckAddendum.config.toolbar = toolbarItems.ToArray()
            toolbarItems = Nothing
            ' LoadRights must run first, because LoadLabResult reads ViewState("Rights") at its
            ' end to decide whether the technician field is editable.
            LoadRights()

            LoadLabResult()
            txtLtName.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Gets the current user's rights for the "LR" menu, with "S" passed as a further selector, and
    ''' keeps them in ViewState so they survive postbacks. It then reads the parameter settings for
    ''' the session's hospital and lab.
    ''' </summary>
    Private Sub LoadRights()
        Dim oMenuBLL As New MenuBLL
        Dim oMenuRightsDT As New DataTable()

        oMenuRightsDT = oMenuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "LR", "S", "")
        ViewState("Rights") = oMenuRightsDT
        Dim loParameter As New LABParameterSettingDTO
        _genFun.CheckSession()
        loParameter = _labBLL.GetLabParameter(Session("HoCode"), Session("LbCode"))

        Dim rWList As Char
        Dim rScreq As Char
        rWList = loParameter.WorkListRequired

        ' The worklist section appears only when the flag is exactly "Y"; any other value hides
        ' it.
        If (rWList = "Y") Then
            DivworkList.Visible = True
        Else
            DivworkList.Visible = False
        End If


        rScreq = loParameter.SCRequired
        ' The sample section works the other way: it is hidden only for "N" and shown for any
        ' other value.
        If (rScreq = "N") Then
            DvSample.Visible = False
        Else
            DvSample.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Reads the bill serial, bill count, procedure code and subcode from the query string, and the
    ''' lab code from the session. Any exception is logged and reported as a client-side warning, so
    ''' controls filled before the failure keep their values.
    ''' </summary>
    Private Sub LoadLabResult()
        Try
            Dim BmcSlno As String
            Dim BmcCnt As String

            BmcSlno = Request("BmcSlno")
            BmcCnt = Request("BmcCnt")
            Dim sLbCOde As String = Session("LbCode").ToString.Trim

            Dim sPdCode As String
            Dim sPdSubcode As String
            sPdCode = Request("PdCode")
            sPdSubcode = Request("Pdsubcode")

            Dim sWhere As String = ""
            ' The subcode is passed as an extra where-clause fragment, with single quotes doubled
            ' so that a value like O'B becomes O''B inside the literal.
            sWhere &= "And Testresult.Tsc_Pdcodesub = '" & sPdSubcode.Trim.Replace("'", "''") & "'"

            ' These are kept in hidden fields so the print handler can rebuild its data on a later
            ' postback.
            hidBmcSlno.Value = BmcSlno
            hidBmcCnt.Value = BmcCnt

            Dim dtResultData As New DataTable
            Dim PtAge As String = ""
            Dim PtName As String = ""
            dtResultData = _labBLL.GetNormalValueResult(BmcSlno, "", sLbCOde, Session("HoCode"), sPdCode, BmcCnt, "", sWhere)

            ' Only the first row supplies header values; with no rows the controls keep their
            ' markup defaults, but the rights check below still runs.
            If dtResultData.Rows.Count > 0 Then
                hidBillDate.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("bmd_date")), _genFun.GetDateString(dtResultData.Rows(0)("bmd_date"), "dd/MM/yyyy"), "")
                hidPdCode.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Pd_Code")), dtResultData.Rows(0)("Pd_Code"), "")
                hidPdcodeSub.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Tsc_Pdcodesub")), dtResultData.Rows(0)("Tsc_Pdcodesub"), "")
                hidSmcSlno.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Smc_Slno")), dtResultData.Rows(0)("Smc_Slno"), "")
                hidReptype.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Pdc_Reptype")), dtResultData.Rows(0)("Pdc_Reptype"), "")

                divBillNo.InnerText = IIf(Not IsDBNull(dtResultData.Rows(0)("Bm_No")), dtResultData.Rows(0)("Bm_No"), "")
                ' Joins the salutation alias and the name with ". " and then collapses "..". For
                ' example, alias "Mr." and name "X" give "Mr.. X", which becomes "Mr. X".
                PtName = Replace((IIf(Not IsDBNull(dtResultData.Rows(0)("Sac_Alias")), dtResultData.Rows(0)("Sac_Alias"), "") & ". " & IIf(Not IsDBNull(dtResultData.Rows(0)("Ptc_Name")), dtResultData.Rows(0)("Ptc_Name"), "")), "..", ".")
                ' The age text includes only parts that are not null and greater than zero. For
                ' example, 5 years, 0 months and 3 days gives "5 Y 3 D".
                If (Not IsDBNull(dtResultData.Rows(0)("Ptn_Yearage"))) AndAlso dtResultData.Rows(0)("Ptn_Yearage") > 0 Then
                    PtAge = PtAge & dtResultData.Rows(0)("Ptn_Yearage").ToString & " Y "
                End If
                If (Not IsDBNull(dtResultData.Rows(0)("Ptn_Monthage"))) AndAlso dtResultData.Rows(0)("Ptn_Monthage") > 0 Then
                    PtAge = PtAge & dtResultData.Rows(0)("Ptn_Monthage").ToString & " M "
                End If
                If (Not IsDBNull(dtResultData.Rows(0)("Ptn_Dayage"))) AndAlso dtResultData.Rows(0)("Ptn_Dayage") > 0 Then
                    PtAge = PtAge & dtResultData.Rows(0)("Ptn_Dayage").ToString & " D"
                End If

                divDoctor.InnerText = IIf(Not IsDBNull(dtResultData.Rows(0)("Doc_Name")), dtResultData.Rows(0)("Doc_Name"), "")
                divPtno.InnerText = IIf(Not IsDBNull(dtResultData.Rows(0)("Pt_No")), dtResultData.Rows(0)("Pt_No"), "")

                If Not IsDBNull(dtResultData.Rows(0)("Bmc_Ipop")) AndAlso dtResultData.Rows(0)("Bmc_Ipop").Trim.Length > 0 Then
                    Dim sPatType As Object = dtResultData.Rows(0)("Bmc_Ipop").Trim
                    ' Only "I" and "O" set a legend class and text; any other code leaves
                    ' DivpatType as it is in the markup.
                    If sPatType = "I" Then
                        DivpatType.Attributes.Add("class", "IP Legend")
                        DivpatType.InnerText = "IP"
                    ElseIf sPatType = "O" Then
                        DivpatType.Attributes.Add("class", "OP Legend")
                        DivpatType.InnerText = "OP"
                    End If
                End If

                Dim sSex As String
                ' Unknown or empty codes display as "Other"; the raw code is still stored
                ' separately in hidSex.
                Select Case (dtResultData.Rows(0)("Ptc_Sex").ToString)
                    Case "M"
                        sSex = "Male"
                    Case "F"
                        sSex = "Female"
                    Case "T"
                        sSex = "Transgender"
                    Case "O"
                        sSex = "Other"
                    Case Else
                        sSex = "Other"
                End Select
                divPtName.InnerText = PtName
                divPtAge.InnerText = sSex & "/" & PtAge
                hidSex.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Ptc_Sex")), dtResultData.Rows(0)("Ptc_Sex"), "")
                hidDayAge.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Ptn_Dayage")), dtResultData.Rows(0)("Ptn_Dayage"), 0)
                hidMothAge.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Ptn_Monthage")), dtResultData.Rows(0)("Ptn_Monthage"), 0)
                hidYearAge.Value = IIf(Not IsDBNull(dtResultData.Rows(0)("Ptn_Yearage")), dtResultData.Rows(0)("Ptn_Yearage"), 0)
                ' Trims the hospital name and upper-cases each occurrence of "Mes " to "MES ".
                divHospital.InnerText = IIf(Not IsDBNull(dtResultData.Rows(0)("HospitalName")), dtResultData.Rows(0)("HospitalName").ToString.Trim.Replace("Mes ", "MES "), "")
                divSample.InnerHtml = IIf(Not IsDBNull(dtResultData.Rows(0)("Smc_Slno")), dtResultData.Rows(0)("Smc_Slno"), 0)
                divWorkListNo.InnerText = IIf(Not IsDBNull(dtResultData.Rows(0)("Tsc_Worklistno")), dtResultData.Rows(0)("Tsc_Worklistno"), "")
                lblProcedure.InnerText = IIf(Not IsDBNull(dtResultData.Rows(0)("MainProcedure")), dtResultData.Rows(0)("MainProcedure"), 0)
                hidRefDoctor.Value = IIf(IsDBNull(dtResultData.Rows(0)("Bmc_Docode")), "", dtResultData.Rows(0)("Bmc_Docode"))
                hidSalutation.Value = IIf(IsDBNull(dtResultData.Rows(0)("Sa_Code")), "", dtResultData.Rows(0)("Sa_Code"))
                divRefDoctor.InnerText = IIf(IsDBNull(dtResultData.Rows(0)("RefDocotr")), "", dtResultData.Rows(0)("RefDocotr"))

                Dim dtTech As DataTable
                ' Prefills the default technician for the logged-in user; this is replaced below
                ' if a saved addendum has its own technician.
                dtTech = _labBLL.GetDefaultLabTechnician(Session("UserCode"))
                If dtTech.Rows.Count > 0 Then
                    txtLtName.Value = dtTech.Rows(0)("LTC_DESC")
                    hidLtCode.Value = dtTech.Rows(0)("LT_CODE")

                End If

                Dim dtAddendumData As DataTable
                ' If an addendum already exists for this bill and procedure, printing is enabled,
                ' and its number goes into hidAecNo so the next save sends that number instead of
                ' 0.
                dtAddendumData = _labBLL.GetAddendumResultEntry(BmcSlno, BmcCnt, sPdCode, hidPdCode.Value.Trim, "Entry")
                If dtAddendumData.Rows.Count > 0 Then

                    btnPrint.Disabled = False
                    hidAecNo.Value = dtAddendumData.Rows(0)("Aec_No")
                    ' The technician name is looked up from the saved code; if the lookup returns
                    ' no rows, the default technician stays in place.
                    If (Not IsDBNull(dtAddendumData.Rows(0)("Aec_Ltcode"))) Then
                        Dim dtAddendumLt As DataTable
                        dtAddendumLt = _labBLL.GetLabTechnician("", dtAddendumData.Rows(0)("Aec_Ltcode"))
                        If dtAddendumLt.Rows.Count > 0 Then
                            txtLtName.Value = dtAddendumLt.Rows(0)("LTC_DESC")
                            hidLtCode.Value = dtAddendumData.Rows(0)("Aec_Ltcode")

                        End If
                    End If

                    If (Not IsDBNull(dtAddendumData.Rows(0)("Aec_Data"))) Then
                        ckAddendum.Text = dtAddendumData.Rows(0)("Aec_Data")
                    End If

                End If
            End If

            Dim iRights As Integer = 0

            ' Counts rows in the cached rights table whose unique id is ALLOW_LABTECH_CHANGE; any
            ' match unlocks the technician field, and otherwise it is read-only.
            iRights = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_LABTECH_CHANGE'").Count
            If iRights > 0 Then
                txtLtName.Disabled = False
            Else
                txtLtName.Disabled = True
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Error on loading result');", True)
        End Try
    End Sub

    ''' <summary>
    ''' The script key combines the current time to the second with a random number, so several
    ''' registrations in one request are unlikely to share a key.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Empty editor content is rejected with a client warning, and focus returns to the editor
    ''' before any save is attempted.
    ''' </summary>
    Protected Sub BtnTempSaveButton_ServerClick(sender As Object, e As System.EventArgs) Handles BtnTempSaveButton.ServerClick
        If ckAddendum.Text = "" Then
            _genFun.RunScript(Me, "ShowError('Warning','Please enter addendum data..')", True)
            ckAddendum.Focus()
            Exit Sub
        End If

        SaveAddendumData()
    End Sub

    ''' <summary>
    ''' Builds the DTO from the session user and hospital, the query-string bill and procedure
    ''' values, the hidden addendum number and technician code, and the editor HTML. On success it
    ''' copies the DTO's Aec_No back into hidAecNo and enables printing.
    ''' </summary>
    Private Sub SaveAddendumData()

        Dim _dtoAd As New AddendumDTO
        Dim _bizAd As New LabResultBLL
        Try
            _genFun.CheckSession()
            With _dtoAd
                .Aec_Entuscode = Session("UserCode")
                .Aec_Mhcode = Session("HoCode")
                .Bmc_Cnt = Request("bmcCnt")
                .Bmc_Slno = Request("BmcSlno")
                .Pd_Code = Request("PdCode")
                .Tsc_Pdcodesub = hidPdCode.Value.Trim
                .Aec_No = hidAecNo.Value.Trim
                .Aec_Data = ckAddendum.Text
                .Aec_Ltcode = hidLtCode.Value.Trim
            End With
            Dim bSaved As Boolean
            bSaved = _bizAd.SaveaAddendumEntry(_dtoAd)
            ' A false return is turned into an exception, so every failure goes through the same
            ' logging and warning path in the Catch block.
            If bSaved = True Then
                hidAecNo.Value = _dtoAd.Aec_No
                btnPrint.Disabled = False
                _genFun.RunScript(Me, "ShowError('Info','Data saved successfully ')", True)
            Else
                Throw New Exception("Error on save")
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Warning','Failed to save .');")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds a one-row table from the hidden fields and bill number set during load, stores it in
    ''' Session("PrintData"), and asks the client to open the result preview page with
    ''' Sfrom=AddendumP.
    ''' </summary>
    Protected Sub btnPrint_ServerClick(sender As Object, e As System.EventArgs) Handles btnPrint.ServerClick

        Try

            Dim dtprint As New DataTable
            Dim dRw As DataRow
            dtprint.Columns.Add("BmcSlno")
            dtprint.Columns.Add("BmcCnt")
            dtprint.Columns.Add("BmNo")
            dtprint.Columns.Add("PdCode")
            dtprint.Columns.Add("PdSubCode")
            dtprint.Columns.Add("REPTYPE")
            dtprint.Columns.Add("PGCODE")
            dtprint.Columns.Add("SMC_SLNO")

            dRw = dtprint.NewRow()
            dRw.Item("BmcSlno") = hidBmcSlno.Value
            dRw.Item("BmcCnt") = hidBmcCnt.Value
            dRw.Item("BmNo") = divBillNo.InnerText
            dRw.Item("PdCode") = hidPdCode.Value
            dRw.Item("PdSubCode") = hidPdcodeSub.Value
            dRw.Item("REPTYPE") = hidReptype.Value
            dRw.Item("PGCODE") = hidPgCode.Value
            dRw.Item("SMC_SLNO") = hidSmcSlno.Value
            dtprint.Rows.Add(dRw)

            Dim sPageUrl As String = "ResultPrintPreview.aspx?Page=ResultPrint&Sfrom=AddendumP"
            ' Only the page name and flags go into the preview URL; the row data travels through
            ' the session.
            Session("PrintData") = dtprint
            If (dtprint.Rows.Count > 0) Then
                _genFun.RunScript(Me, "PrintPreview('" & sPageUrl & "');", True)
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", True)
                Exit Sub
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + Reflection.MethodBase.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','Something wrong happens');", True)
        End Try
    End Sub
End Class
