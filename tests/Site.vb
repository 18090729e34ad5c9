Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' The database and the site that host/start.sh starts: each test empties the tables, enters its own rows and drives the page.
Public Module Site
    Public Const Address As String = "http://127.0.0.1:8080"
    Public Const PagePath As String = "/Billing/PatientNoBillSearch.aspx"
    ''' <summary>
    ''' Must resolve to the ErrorLog.txt that GenFunction.AddToLogFile appends to, which
    ''' FailureIsLoggedAndThePageStillAnswers reads.
    ''' </summary>
    Public ReadOnly LogFile As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "ErrorLog.txt"))

    ''' <summary>
    ''' Returns dates in the page fields' format: Day(0) is today, Day(2) two days back.
    ''' </summary>
    Public Function Day(ByVal daysAgo As Integer) As String
        Return DateTime.Today.AddDays(-daysAgo).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Opens a connection per call and binds values as p0, p1, ... The text may hold several
    ''' statements separated by semicolons.
    ''' </summary>
    Public Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
        Using connection As New NpgsqlConnection("Host=127.0.0.1;Database=billing;Username=billing;Password=billing"), command As New NpgsqlCommand(sql, connection)
            connection.Open()
            For index As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & index, values(index))
            Next
            command.ExecuteNonQuery()
        End Using
    End Sub

    ' Empties every table, then enters hospital H1 with its decimals, user U1 (Alice) and salutation S1
    Public Sub NewDatabase(Optional ByVal decimals As Integer = 2)
        ' Truncates all the tables in one statement, so no rows or rights carry over between
        ' tests.
        Execute("truncate HOSPITALMAST, USERMAST, SALUTATION, PATIENTMAST, NURSPARAM, MENUMAST, USERMENU, BILLMAST")
        Execute("insert into HOSPITALMAST values ('H1', 'City Hospital', @p0)", decimals)
        Execute("insert into USERMAST values ('U1', 'Alice'); insert into SALUTATION values ('S1', 'Mr.')")
    End Sub

    ' A bill of user U1 whose total is net + tax 2 + cess 0.5
    Public Sub AddBill(ByVal slno As String, ByVal outlet As String, ByVal billNo As String, ByVal daysAgo As Integer, ByVal type As String, ByVal patient As String,
                       Optional ByVal name As String = "Bill Name", Optional ByVal total As Decimal = 100, Optional ByVal hospital As String = "H1")
        ' Arguments in order: serial, hospital, outlet, bill number, date (days before today), a
        ' fixed 'O', type, patient, S1, name, net = total − 2.5, tax 2, cess 0.5, 'N', U1. For
        ' example, total 150 stores net 147.5, and BL_DashBoard's Total gives back 150.
        Execute("insert into BILLMAST values (@p0, @p1, @p2, @p3, current_date - @p4, 'O', @p5, @p6, 'S1', @p7, @p8 - 2.5, 2, 0.5, 'N', 'U1')",
                slno, hospital, outlet, billNo, daysAgo, type, patient, name, total)
    End Sub

    Public Sub AddRight(ByVal right As String, ByVal moduleCode As String, ParamArray users() As String)
        ' Each right is a type-S MENUMAST row of the module, plus one USERMENU row per user in H1.
        ' Passing no users leaves the right unheld.
        Execute("insert into MENUMAST values (@p0, @p1, 'S')", right, moduleCode)
        For Each user As String In users
            Execute("insert into USERMENU values ('H1', @p0, @p1)", user, right)
        Next
    End Sub
End Module

' One visitor of the site: keeps the session cookie and the last answer, and posts the page's form back as a browser does
Public Class Visit
    ''' <summary>
    ''' Keeps the session cookie across requests, so the sign-in carries over to later pages.
    ''' </summary>
    Private ReadOnly cookies As New CookieContainer
    ''' <summary>
    ''' Postbacks go to the last opened path and query, as a form posting to its own URL does.
    ''' </summary>
    Private lastPath As String
    Public Html As String
    ''' <summary>
    ''' The redirect target of the last answer, or Nothing when it was not a redirect.
    ''' </summary>
    Public Location As String

    ' Signs in through the stand-in unless user is Nothing
    Public Sub New(Optional ByVal user As String = "U1", Optional ByVal outlet As String = "O1")
        ' Posts the sign-in form. With user Nothing no session values are set.
        If user IsNot Nothing Then Send("/Login.aspx", "HoCode=H1&UserCode=" & user & "&UserName=Alice&OutletCode=" & outlet)
    End Sub

    Public Function Open(ByVal pathAndQuery As String) As Visit
        lastPath = pathAndQuery
        Send(pathAndQuery, Nothing)
        Return Me
    End Function

    ' Posts the form with the values the page rendered (not the disabled ones), changed by "name=value" pairs
    Public Function Post(ByVal ParamArray changes() As String) As Visit
        Dim fields As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<(input|select) [^>]*>")
            Dim name As String = Attribute(tag.Value, "name")
            ' Disabled fields are skipped as a browser skips them. Submit buttons are skipped so
            ' only the one named in changes is sent.
            If name IsNot Nothing AndAlso Attribute(tag.Value, "disabled") Is Nothing AndAlso Attribute(tag.Value, "type") <> "submit" Then fields(name) = Value(tag)
        Next
        For Each change As String In changes
            ' Splits at the first '=' only, so "ddlCriteria=>=" sets ddlCriteria to ">=".
            fields(change.Split("="c)(0)) = change.Substring(change.IndexOf("="c) + 1)
        Next
        ' Values are percent-encoded; names are sent as they are.
        Send(lastPath, String.Join("&", fields.Select(Function(field) field.Key & "=" & Uri.EscapeDataString(field.Value))))
        Return Me
    End Function

    ' The value of the page's input or select of that name
    Public Function Field(ByVal name As String) As String
        ' Takes the first input or select whose name attribute equals name.
        Return Value(Regex.Match(Html, "<(input|select) [^>]*name=""" & name & """[^>]*>"))
    End Function

    Private Function Value(ByVal tag As Match) As String
        If tag.Groups(1).Value = "input" Then Return If(Attribute(tag.Value, "value"), "")
        ' The options run from the select tag up to its closing tag.
        Dim options As String = Html.Substring(tag.Index, Html.IndexOf("</select>", tag.Index) - tag.Index)
        ' A selected option comes first, else the first option, as a browser submits. The match
        ' expects selected written before value.
        Dim chosen As Match = Regex.Match(options, "<option selected=""selected"" value=""([^""]*)""")
        If Not chosen.Success Then chosen = Regex.Match(options, "<option value=""([^""]*)""")
        Return WebUtility.HtmlDecode(chosen.Groups(1).Value)
    End Function

    ' The BMC_SLNO of each bill listed
    Public Function Bills() As List(Of String)
        ' Lists every input whose markup holds hdfbmcslno, in page order.
        Return Regex.Matches(Html, "<input [^>]*hdfbmcslno[^>]*>").Cast(Of Match).Select(Function(tag) Attribute(tag.Value, "value")).ToList()
    End Function

    Private Function Attribute(ByVal tag As String, ByVal name As String) As String
        ' The leading whitespace stops "value" from matching inside "data-value". An attribute
        ' that is missing gives Nothing.
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    Private Sub Send(ByVal pathAndQuery As String, ByVal form As String)
        Dim request As HttpWebRequest = WebRequest.Create(Address & pathAndQuery)
        request.CookieContainer = cookies
        ' Redirects are not followed, so a redirect's Location stays readable.
        request.AllowAutoRedirect = False
        If form IsNot Nothing Then
            Dim body As Byte() = Encoding.UTF8.GetBytes(form)
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Using stream As Stream = request.GetRequestStream()
                stream.Write(body, 0, body.Length)
            End Using
        End If
        ' GetResponse throws WebException for error status codes, so a failing page fails the
        ' test.
        Using response As HttpWebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Location = response.Headers("Location")
            Html = reader.ReadToEnd()
        End Using
    End Sub
End Class
