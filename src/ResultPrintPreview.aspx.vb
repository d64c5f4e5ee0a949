Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports Cylaza.Sysatro.CAS.Core

''' <summary>
''' ResultPrintPreview.aspx: the print preview of the addendum whose row Addendum Entry puts into Session("PrintData"),
''' ready to print: bill #, patient, procedure, lab technician and the addendum text.
''' </summary>
Public Class LabResult_ResultPrintPreview
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim _genFun As New GenFunction
        Dim _labBLL As New LabResultBLL
        ' The session check runs before anything is read from Session, so a request without a user
        ' goes to sign-in instead of rendering.
        _genFun.CheckSession()
        Dim dtPrint As DataTable = CType(Session("PrintData"), DataTable)
        ' With no print row in the session, only a short notice is written and the method returns
        ' without querying the database.
        If dtPrint Is Nothing OrElse dtPrint.Rows.Count = 0 Then
            writer.Write("<!DOCTYPE html><html><body>Nothing to print.</body></html>")
            Exit Sub
        End If
        Dim dRw As DataRow = dtPrint.Rows(0)
        Dim sPatient As String = ""
        Dim sProcedure As String = ""
        Dim sLtName As String = ""
        Dim sText As String = ""

        ' The empty sample number, procedure group and sWhere play no part in the lookup. With no
        ' matching result, sPatient and sProcedure stay "".
        Dim dtResult As DataTable = _labBLL.GetNormalValueResult(dRw("BmcSlno"), "", Session("LbCode"), Session("HoCode"), dRw("PdCode"), dRw("BmcCnt"), "", "")
        If dtResult.Rows.Count > 0 Then
            sPatient = dtResult.Rows(0)("Pt_No") & " " & dtResult.Rows(0)("Sac_Alias") & " " & dtResult.Rows(0)("Ptc_Name")
            sProcedure = dtResult.Rows(0)("MainProcedure").ToString
        End If
        ' The procedure code is passed as both code and sub-code, so only an addendum whose
        ' Tsc_Pdcodesub equals its Pd_Code is found. Rows come newest first (Aec_No DESC), so row
        ' 0 is the latest.
        Dim dtAddendum As DataTable = _labBLL.GetAddendumResultEntry(dRw("BmcSlno"), dRw("BmcCnt"), dRw("PdCode"), dRw("PdCode"), "Print")
        If dtAddendum.Rows.Count > 0 Then
            sText = dtAddendum.Rows(0)("Aec_Data").ToString
            ' The technician name is looked up only when the addendum has a technician code.
            ' GetLabTechnician matches on the code alone.
            If Not IsDBNull(dtAddendum.Rows(0)("Aec_Ltcode")) Then
                Dim dtLt As DataTable = _labBLL.GetLabTechnician("", dtAddendum.Rows(0)("Aec_Ltcode"))
                If dtLt.Rows.Count > 0 Then sLtName = dtLt.Rows(0)("LTC_DESC")
            End If
        End If

        ' window.print in onload opens the print dialog once the preview has loaded.
        writer.Write("<!DOCTYPE html><html><head><title>Addendum</title></head><body onload=""window.print();"" style=""font-family: Arial, sans-serif;"">")
        writer.Write("<h3>Addendum</h3><table>")
        ' Labels are written as given and only the values are HTML-encoded.
        Dim writeRow = Sub(sLabel As String, sValue As String) writer.Write("<tr><th style=""text-align: left;"">{0}</th><td>{1}</td></tr>", sLabel, HttpUtility.HtmlEncode(sValue))
        writeRow("Bill #", dRw("BmNo"))
        writeRow("Patient", sPatient)
        writeRow("Procedure", sProcedure)
        writeRow("Lab Technician", sLtName)
        ' pre-wrap keeps the line breaks and spaces of the encoded addendum text.
        writer.Write("</table><div id=""divAddendum"" style=""white-space: pre-wrap; margin-top: 12px;"">{0}</div></body></html>", HttpUtility.HtmlEncode(sText))
    End Sub
End Class
