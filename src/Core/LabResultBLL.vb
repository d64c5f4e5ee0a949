Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core
    Public Class LabResultBLL
        ''' <summary>Whether the lab of a hospital needs worklist and sample numbers (Y/N).</summary>
        Public Function GetLabParameter(ByVal sHoCode As String, ByVal sLbCode As String) As LABParameterSettingDTO
            Dim loParameter As New LABParameterSettingDTO
            Dim dt As DataTable = DataAccess.GetTable("SELECT Lpc_Worklistreq, Lpc_Screq FROM LabParameter WHERE Ho_Code = @p0 AND Lb_Code = @p1",
                                                      sHoCode, sLbCode)
            If dt.Rows.Count > 0 Then
                loParameter.WorkListRequired = CChar(dt.Rows(0)("Lpc_Worklistreq"))
                loParameter.SCRequired = CChar(dt.Rows(0)("Lpc_Screq"))
            End If
            Return loParameter
        End Function

        ''' <summary>The test results of one procedure of a bill in a hospital's lab, each with its bill, patient and
        ''' doctors. sWhere is appended to the query as it is given (it names the table Testresult). The sample
        ''' number and procedure group are not needed to find them.</summary>
        Public Function GetNormalValueResult(ByVal sBmcSlno As String, ByVal sSmcSlno As String, ByVal sLbCode As String, ByVal sHoCode As String,
                                             ByVal sPdCode As String, ByVal sBmcCnt As String, ByVal sPgCode As String, ByVal sWhere As String) As DataTable
            Return DataAccess.GetTable(
                "SELECT b.Bmd_Date AS bmd_date, Testresult.Pd_Code, Testresult.Tsc_Pdcodesub, Testresult.Smc_Slno, p.Pdc_Reptype, b.Bm_No, " &
                "s.Sac_Alias, pt.Ptc_Name, b.Ptn_Yearage, b.Ptn_Monthage, b.Ptn_Dayage, d.Doc_Name, pt.Pt_No, b.Bmc_Ipop, pt.Ptc_Sex, " &
                "h.Hoc_Name AS HospitalName, Testresult.Tsc_Worklistno, p.Pdc_Name AS MainProcedure, b.Bmc_Docode, pt.Sa_Code, r.Doc_Name AS RefDocotr " &
                "FROM Testresult JOIN Bill b ON b.Bmc_Slno = Testresult.Bmc_Slno AND b.Bmc_Cnt = Testresult.Bmc_Cnt " &
                "JOIN Patient pt ON pt.Pt_No = b.Pt_No LEFT JOIN Salutation s ON s.Sa_Code = pt.Sa_Code " &
                "LEFT JOIN Doctor d ON d.Do_Code = b.Do_Code LEFT JOIN Doctor r ON r.Do_Code = b.Bmc_Docode " &
                "LEFT JOIN Hospital h ON h.Ho_Code = b.Ho_Code LEFT JOIN LabProcedure p ON p.Pd_Code = Testresult.Pd_Code " &
                "WHERE Testresult.Bmc_Slno = @p0 AND Testresult.Bmc_Cnt = @p1 AND Testresult.Ho_Code = @p2 AND Testresult.Lb_Code = @p3 " &
                "AND Testresult.Pd_Code = @p4 " & sWhere,
                sBmcSlno, sBmcCnt, sHoCode, sLbCode, sPdCode)
        End Function

        ''' <summary>The lab technician (LT_CODE, LTC_DESC) that stands for a user.</summary>
        Public Function GetDefaultLabTechnician(ByVal sUserCode As String) As DataTable
            Return DataAccess.GetTable("SELECT Lt_Code AS LT_CODE, Ltc_Desc AS LTC_DESC FROM LabTechnician WHERE Us_Code = @p0", sUserCode)
        End Function

        ''' <summary>The lab technician (LT_CODE, LTC_DESC) of a code; the name is not needed to find it.</summary>
        Public Function GetLabTechnician(ByVal sLtName As String, ByVal sLtCode As String) As DataTable
            Return DataAccess.GetTable("SELECT Lt_Code AS LT_CODE, Ltc_Desc AS LTC_DESC FROM LabTechnician WHERE Lt_Code = @p0", sLtCode)
        End Function

        ''' <summary>The addendum to the result of one test of a bill, the same for every mode of the page.</summary>
        Public Function GetAddendumResultEntry(ByVal sBmcSlno As String, ByVal sBmcCnt As String, ByVal sPdCode As String,
                                               ByVal sPdCodeSub As String, ByVal sMode As String) As DataTable
            Return DataAccess.GetTable("SELECT Aec_No, Aec_Ltcode, Aec_Data FROM Addendum " &
                                       "WHERE Bmc_Slno = @p0 AND Bmc_Cnt = @p1 AND Pd_Code = @p2 AND Tsc_Pdcodesub = @p3 ORDER BY Aec_No DESC",
                                       sBmcSlno, sBmcCnt, sPdCode, sPdCodeSub)
        End Function

        ''' <summary>Stores a new addendum (Aec_No 0), handing its new number back in Aec_No, or updates the
        ''' text, technician and user of addendum Aec_No.</summary>
        Public Function SaveaAddendumEntry(ByVal oAddendum As AddendumDTO) As Boolean
            With oAddendum
                If .Aec_No = 0 Then
                    .Aec_No = DataAccess.Run("INSERT INTO Addendum (Bmc_Slno, Bmc_Cnt, Pd_Code, Tsc_Pdcodesub, Aec_Data, Aec_Ltcode, Aec_Entuscode, Aec_Mhcode) " &
                                             "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7)",
                                             {.Bmc_Slno, .Bmc_Cnt, .Pd_Code, .Tsc_Pdcodesub, .Aec_Data, .Aec_Ltcode, .Aec_Entuscode, .Aec_Mhcode},
                                             Function(cmd)
                                                 cmd.ExecuteNonQuery()
                                                 Return CInt(cmd.LastInsertedId)
                                             End Function)
                    Return True
                End If
                Return DataAccess.Run("UPDATE Addendum SET Aec_Data = @p0, Aec_Ltcode = @p1, Aec_Entuscode = @p2 WHERE Aec_No = @p3",
                                      {.Aec_Data, .Aec_Ltcode, .Aec_Entuscode, .Aec_No}, Function(cmd) cmd.ExecuteNonQuery() = 1)
            End With
        End Function
    End Class
End Namespace
