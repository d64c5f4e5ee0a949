Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports MySqlConnector

''' <summary>A bill with one test result, and all the rows that the page reads for it, made for one test.</summary>
Public Class TestBill
    ''' <summary>
    ''' SITE_URL overrides the local default address of the site under test.
    ''' </summary>
    Public Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' The number is at least 0x10000000, so its hex form always has exactly eight digits. For
    ''' example, 0x1a2b3c4d gives "K1a2b3c4d".
    ''' </summary>
    Public ReadOnly Key As String = "K" & Random.Shared.Next(&H10000000, Integer.MaxValue).ToString("x")
    Public ReadOnly Slno As Integer = Random.Shared.Next(1, Integer.MaxValue)

    Public Sub New(worklistRequired As String, sampleRequired As String, ipop As String, mayChangeTechnician As Boolean)
        Run("INSERT INTO Hospital VALUES (CONCAT('H', @k), 'Mes Test Hospital');
             INSERT INTO Salutation VALUES (CONCAT('S', @k), 'Mrs.');
             INSERT INTO Doctor VALUES (CONCAT('D', @k), 'Dr. Mehta'), (CONCAT('R', @k), 'Dr. Nair');
             INSERT INTO Patient VALUES (CONCAT('P', @k), CONCAT('S', @k), 'Jane Roe', 'F');
             INSERT INTO Bill VALUES (@slno, 1, CONCAT('B', @k), '2026-12-01', CONCAT('H', @k), CONCAT('P', @k), 34, 0, 5, @ipop, CONCAT('D', @k), CONCAT('R', @k));
             INSERT INTO LabProcedure VALUES (CONCAT('C', @k), 'Lipid Profile', 'N');
             INSERT INTO Testresult VALUES (@slno, 1, CONCAT('C', @k), CONCAT('E', @k), CONCAT('H', @k), CONCAT('L', @k), CONCAT('M', @k), CONCAT('W', @k));
             INSERT INTO LabTechnician VALUES (CONCAT('T', @k), CONCAT('Tech ', @k), CONCAT('U', @k)), (CONCAT('V', @k), CONCAT('Other ', @k), NULL);
             INSERT INTO LabParameter VALUES (CONCAT('H', @k), CONCAT('L', @k), @worklist, @sample);
             INSERT INTO UserMenu SELECT CONCAT('H', @k), CONCAT('U', @k), 'LR', 'S', 'ALLOW_LABTECH_CHANGE' FROM DUAL WHERE @right;",
            "@worklist", worklistRequired, "@sample", sampleRequired, "@ipop", ipop, "@right", mayChangeTechnician)
    End Sub

    Public ReadOnly Property PagePath As String
        Get
            ' C+Key and E+Key match the procedure and sub-code of the constructor's Testresult
            ' row.
            Return $"/LabResult/AddendumEntry.aspx?BmcSlno={Slno}&BmcCnt=1&PdCode=C{Key}&Pdsubcode=E{Key}"
        End Get
    End Property

    Public Function Run(sql As String, ParamArray values As Object()) As Object
        Using con As New MySqlConnection(If(Environment.GetEnvironmentVariable("LAB_DB"), "Server=127.0.0.1;Database=labaddendum;User ID=lab;Password=lab"))
            con.Open()
            Using cmd As New MySqlCommand(sql, con)
                ' @k and @slno are always bound, so any SQL given to Run can name them.
                cmd.Parameters.AddWithValue("@k", Key)
                cmd.Parameters.AddWithValue("@slno", Slno)
                For i As Integer = 0 To values.Length - 1 Step 2
                    cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
                Next
                ' This gives the first column of the first row, or Nothing when the SQL returns no
                ' rows.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>A browser signed in, through the sign-in page, as the user of this bill's technician; it has the bill's page open.</summary>
    Public Function SignIn() As Browser
        Dim oBrowser As New Browser()
        ' The sign-in page copies these values into Session and redirects to ReturnUrl. HttpClient
        ' follows the redirect, so the browser ends with the bill's page open.
        oBrowser.Open($"/Login.aspx?UserCode=U{Key}&UserName=tester&HoCode=H{Key}&LbCode=L{Key}&ReturnUrl={WebUtility.UrlEncode(PagePath)}")
        Return oBrowser
    End Function
End Class

''' <summary>Keeps the cookies and the form fields of the page it has open, as a browser does.</summary>
Public Class Browser
    ''' <summary>
    ''' The CookieContainer keeps the session cookie across every request of this Browser.
    ''' </summary>
    Public ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(TestBill.SiteUrl)}
    Public ReadOnly Fields As New Dictionary(Of String, String)
    Private _path As String

    Public Function Open(path As String) As String
        Dim response = Client.GetAsync(path).Result
        ' This is the URI after any redirects, so Click posts back to the page actually reached.
        _path = response.RequestMessage.RequestUri.PathAndQuery
        Dim html As String = response.Content.ReadAsStringAsync().Result
        ' Fields hold only the page last opened.
        Fields.Clear()
        ReadFields(html)
        Return html
    End Function

    ''' <summary>An async postback of Upd1 by the server click of a button, as the page's ScriptManager sends it;
    ''' returns the delta and takes its fields.</summary>
    Public Function Click(button As String, Optional changes As Dictionary(Of String, String) = Nothing) As String
        ' The page's current fields are copied first, then changes override or add entries.
        Dim form As New Dictionary(Of String, String)(Fields)
        For Each change In If(changes, New Dictionary(Of String, String))
            form(change.Key) = change.Value
        Next
        ' "Upd1|button" names the update panel and the control that triggered the postback.
        form("ScriptManager1") = "Upd1|" & button
        form("__EVENTTARGET") = button
        form("__EVENTARGUMENT") = ""
        form("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, _path) With {.Content = New FormUrlEncodedContent(form)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Dim delta As String = Client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
        ' The delta is a run of length|type|id|content|.
        Dim i As Integer = 0
        ' For example, "5|updatePanel|Upd1|abcde|" gives content "abcde" and advances i by
        ' 1+11+4+5+4 = 25. Splitting into four parts and cutting the content by its length lets
        ' the content contain "|".
        While i < delta.Length
            Dim parts = delta.Substring(i).Split("|"c, 4)
            Dim content As String = parts(3).Substring(0, Integer.Parse(parts(0)))
            ' An update panel's markup is scanned for inputs, while hiddenField entries, such as
            ' view state, are stored directly.
            If parts(1) = "updatePanel" Then ReadFields(content)
            If parts(1) = "hiddenField" Then Fields(parts(2)) = content
            i += parts(0).Length + parts(1).Length + parts(2).Length + content.Length + 4
        End While
        Return delta
    End Function

    Private Sub ReadFields(html As String)
        For Each input As Match In Regex.Matches(html, "<input [^>]*>")
            Dim name = Regex.Match(input.Value, "name=""([^""]*)""")
            ' Button and disabled inputs are skipped, as a browser does not post them. An input
            ' without a value is stored as "".
            If name.Success AndAlso Not input.Value.Contains("type=""button""") AndAlso Not input.Value.Contains("disabled=") Then
                Fields(name.Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        ' Only textareas whose text holds no "<" are matched. Their decoded text becomes the field
        ' value.
        For Each area As Match In Regex.Matches(html, "<textarea [^>]*name=""([^""]*)""[^>]*>([^<]*)</textarea>")
            Fields(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value)
        Next
    End Sub
End Class
