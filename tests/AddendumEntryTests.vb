Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Each test builds its own TestBill with a random key, so rows from other tests and runs cannot
''' match its queries.
''' </summary>
Public Class OpenTests
    <Fact>
    Public Sub OpenShowsTheBillHeaderAndTheUsersTechnician()
        ' Worklist and sample numbers are required, the bill is inpatient ("I"), and the user has
        ' the ALLOW_LABTECH_CHANGE right.
        Dim bill As New TestBill("Y", "Y", "I", True)
        Dim html As String = bill.SignIn().Open(bill.PagePath)
        Assert.Contains(">P" & bill.Key & "</div>", html)
        Assert.Contains(">Mrs. Jane Roe</div>", html)
        ' The bill's ages are 34 years, 0 months and 5 days, and "F" shows as Female. The expected
        ' text leaves out the zero months.
        Assert.Contains(">Female/34 Y 5 D</div>", html)
        Assert.Matches("class=""IP Legend"">IP</div>", html)
        Assert.Contains(">B" & bill.Key & "</div>", html)
        Assert.Contains(">Dr. Mehta</div>", html)
        Assert.Contains(">Dr. Nair</div>", html)
        Assert.Contains(">MES Test Hospital</div>", html)
        Assert.Contains(">Lipid Profile</label>", html)
        Assert.Contains("id=""divWorkListNo"" tyle="""" class=""bedshift_popup_txt2"">W" & bill.Key & "</div>", html)
        Assert.Contains(">M" & bill.Key & "</div>", html)
        ' The technician shown is the one whose Us_Code is the signed-in user U+Key, named "Tech "
        ' + Key.
        Assert.Matches("id=""txtLtName"" type=""text"" class=""Mandatory"" value=""Tech " & bill.Key & """ />", html)
        Assert.Contains("value=""T" & bill.Key & """", html)
        ' No addendum is stored yet, so print starts disabled.
        Assert.Matches("id=""btnPrint""[^>]*disabled=", html)
    End Sub

    <Fact>
    Public Sub TheLabParameterHidesWorklistAndSampleAndTheRightAloneEnablesTheTechnician()
        ' Both lab flags are "N", the bill is outpatient, and no UserMenu row is inserted.
        Dim bill As New TestBill("N", "N", "O", False)
        Dim html As String = bill.SignIn().Open(bill.PagePath)
        Assert.Contains("class=""OP Legend"">OP</div>", html)
        Assert.DoesNotContain("DivworkList", html)
        Assert.DoesNotContain("DvSample", html)
        ' Without the menu right, the technician box is rendered disabled.
        Assert.Matches("id=""txtLtName""[^>]*disabled=""disabled""", html)
    End Sub

    <Fact>
    Public Sub ABillWithNoPatientTypeOrSexStillLoadsItsTechnician()
        Dim bill As New TestBill("Y", "Y", Nothing, True)
        ' The patient type is already NULL from the constructor, and sex is cleared too. The page
        ' is expected to show "Other" and still fill the technician.
        bill.Run("UPDATE Patient SET Ptc_Sex = NULL WHERE Pt_No = CONCAT('P', @k)")
        Dim html As String = bill.SignIn().Open(bill.PagePath)
        Assert.Contains(">Other/34 Y 5 D</div>", html)
        Assert.Matches("id=""txtLtName"" type=""text"" class=""Mandatory"" value=""Tech " & bill.Key & """ />", html)
        Assert.DoesNotContain("Error on loading result", html)
    End Sub

    <Fact>
    Public Sub AnAddendumSavedBeforeLoadsWithItsTechnicianAndPrintEnabled()
        Dim bill As New TestBill("Y", "Y", "I", True)
        ' The stored addendum's sub-code equals its procedure code, and its technician V+Key has
        ' no user. The page should show that technician rather than the user's own.
        bill.Run("INSERT INTO Addendum (Bmc_Slno, Bmc_Cnt, Pd_Code, Tsc_Pdcodesub, Aec_Data, Aec_Ltcode) VALUES (@slno, 1, CONCAT('C', @k), CONCAT('C', @k), 'Repeat advised', CONCAT('V', @k))")
        Dim html As String = bill.SignIn().Open(bill.PagePath)
        Assert.Contains(">Repeat advised</textarea>", html)
        Assert.Contains("value=""Other " & bill.Key & """", html)
        Assert.Matches("id=""hidAecNo"" type=""hidden"" value=""[1-9]", html)
        Assert.DoesNotMatch("id=""btnPrint""[^>]*disabled=", html)
    End Sub

    <Fact>
    Public Sub AFailedLoadShowsTheWarning()
        Dim bill As New TestBill("Y", "Y", "I", True)
        ' Dropping Pdsubcode from the query makes the load fail, which should produce the warning
        ' script.
        Dim html As String = bill.SignIn().Open(bill.PagePath.Replace("&Pdsubcode=E" & bill.Key, ""))
        Assert.Contains("ShowError('Warning','Error on loading result');", html)
    End Sub

    <Fact>
    Public Sub ASignedOutRequestIsSentToSignIn()
        Dim bill As New TestBill("Y", "Y", "I", True)
        ' A fresh Browser has no session cookie, so the page should redirect it to sign-in.
        Dim browser As New Browser()
        Dim html As String = browser.Open(bill.PagePath)
        Assert.Contains("<form method=""get"">", html)
        ' The sign-in form writes ReturnUrl attribute-encoded, so each "&" appears as "&amp;".
        Assert.Contains("name=""ReturnUrl"" value=""" & bill.PagePath.Replace("&", "&amp;") & """", html)
    End Sub
End Class

Public Class SaveAndPrintTests
    <Fact>
    Public Sub SavingEmptyTextWarnsAndStoresNothing()
        Dim bill As New TestBill("Y", "Y", "I", True)
        Dim browser As Browser = bill.SignIn()
        ' Posting an empty ckAddendum should stop the save before anything is stored.
        Dim delta As String = browser.Click("BtnTempSaveButton", New Dictionary(Of String, String) From {{"ckAddendum", ""}})
        Assert.Contains("ShowError('Warning','Please enter addendum data..')", delta)
        ' MySQL returns COUNT(*) as a 64-bit integer, hence 0L.
        Assert.Equal(0L, bill.Run("SELECT COUNT(*) FROM Addendum WHERE Bmc_Slno = @slno"))
    End Sub

    <Fact>
    Public Sub SavingStoresTheTextAndASecondSaveUpdatesTheSameRow()
        Dim bill As New TestBill("Y", "Y", "I", True)
        Dim browser As Browser = bill.SignIn()
        Dim delta As String = browser.Click("BtnTempSaveButton", New Dictionary(Of String, String) From {{"ckAddendum", "Sample lipaemic"}})
        Assert.Contains("ShowError('Info','Data saved successfully ')", delta)
        Assert.DoesNotMatch("id=""btnPrint""[^>]*disabled=", delta)
        Dim aecNo As Object = bill.Run("SELECT Aec_No FROM Addendum WHERE Bmc_Slno = @slno AND Aec_Data = 'Sample lipaemic' AND Aec_Ltcode = CONCAT('T', @k)")
        ' Click took hidAecNo from the returned update panel, so it should hold the new row's
        ' number.
        Assert.Equal(aecNo.ToString(), browser.Fields("hidAecNo"))

        ' Fields now carries that hidAecNo, so the second save takes the update path and no new
        ' row is added.
        browser.Click("BtnTempSaveButton", New Dictionary(Of String, String) From {{"ckAddendum", "Sample lipaemic; repeated"}})
        Assert.Equal(1L, bill.Run("SELECT COUNT(*) FROM Addendum WHERE Bmc_Slno = @slno"))
        Assert.Equal("Sample lipaemic; repeated", CStr(bill.Run("SELECT Aec_Data FROM Addendum WHERE Aec_No = @no", "@no", aecNo)))
        Assert.Contains(">Sample lipaemic; repeated</textarea>", browser.Open(bill.PagePath))
    End Sub

    <Fact>
    Public Sub ASaveThatFailsSaysSo()
        Dim bill As New TestBill("Y", "Y", "I", True)
        Dim browser As Browser = bill.SignIn()
        ' A nonzero hidAecNo sends the save to the UPDATE. No row has Aec_No -1, so one row is not
        ' affected, the save returns False, and the page shows the failure.
        Dim delta As String = browser.Click("BtnTempSaveButton", New Dictionary(Of String, String) From {{"ckAddendum", "Text"}, {"hidAecNo", "-1"}})
        Assert.Contains("ShowError('Warning','Failed to save .');", delta)
    End Sub

    <Fact>
    Public Sub PrintOpensThePreviewOfTheSavedAddendum()
        Dim bill As New TestBill("Y", "Y", "I", True)
        Dim browser As Browser = bill.SignIn()
        browser.Click("BtnTempSaveButton", New Dictionary(Of String, String) From {{"ckAddendum", "Clotted sample"}})
        ' The print click only returns a script that opens the preview. The preview itself is
        ' fetched next.
        Assert.Contains("PrintPreview('ResultPrintPreview.aspx?Page=ResultPrint&Sfrom=AddendumP');", browser.Click("btnPrint"))
        ' Using the same Client sends the session cookie, so the preview reads the PrintData row
        ' that the print click stored.
        Dim html As String = browser.Client.GetStringAsync("/LabResult/ResultPrintPreview.aspx?Page=ResultPrint&Sfrom=AddendumP").Result
        Assert.Contains("<td>B" & bill.Key & "</td>", html)
        Assert.Contains("<td>Lipid Profile</td>", html)
        Assert.Contains("<td>Tech " & bill.Key & "</td>", html)
        Assert.Contains(">Clotted sample</div>", html)
    End Sub
End Class
