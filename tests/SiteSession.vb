Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql

''' <summary>
''' A browser's view of the running site (start.sh): it signs in, keeps the cookie, and posts the page's
''' form with its current fields, as a full postback.
''' </summary>
Public Class SiteSession
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Shared ReadOnly SourceFolder As String = IO.Path.GetFullPath(IO.Path.Combine(AppContext.BaseDirectory, "../../../../src"))

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Property Url As String
    Public Property Html As String = ""

    Public Sub New(ByVal sModule As String)
        Url = BaseUrl & "/Indent/ReorderLevelSettings.aspx?Module=" & sModule
    End Sub

    Public Shared Function SignedIn(ByVal sModule As String) As SiteSession
        Dim oSession As New SiteSession(sModule)
        oSession.Send(HttpMethod.Post, BaseUrl & "/SignIn.aspx?ReturnUrl=" & Uri.EscapeDataString(New Uri(oSession.Url).PathAndQuery),
                      New Dictionary(Of String, String) From {{"UserName", "tester"}})
        Return oSession
    End Function

    Public Function Send(ByVal oMethod As HttpMethod, ByVal sUrl As String, Optional ByVal oFields As Dictionary(Of String, String) = Nothing) As HttpResponseMessage
        Dim oRequest As New HttpRequestMessage(oMethod, sUrl)
        If oFields IsNot Nothing Then oRequest.Content = New FormUrlEncodedContent(oFields)
        Dim oResponse As HttpResponseMessage = _client.SendAsync(oRequest).Result
        Html = oResponse.Content.ReadAsStringAsync().Result
        Return oResponse
    End Function

    ''' <summary>The form's fields as the browser would send them: text, hidden and checked boxes.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim oFields As New Dictionary(Of String, String)
        For Each sInput As String In Inputs("")
            Dim sType As String = Attribute(sInput, "type")
            Dim sName As String = Attribute(sInput, "name")
            If sName Is Nothing Then Continue For
            If sType = "text" OrElse sType = "hidden" Then
                oFields(sName) = If(Attribute(sInput, "value"), "")
            ElseIf sType = "checkbox" AndAlso sInput.Contains("checked=") Then
                oFields(sName) = "on"
            End If
        Next
        Return oFields
    End Function

    ''' <summary>Posts the form back: changes are applied to its fields first, then the event target.</summary>
    Public Sub Post(ByVal sEventTarget As String, Optional ByVal oChanges As Dictionary(Of String, String) = Nothing)
        Dim oFields As Dictionary(Of String, String) = Fields()
        If oChanges IsNot Nothing Then
            For Each oChange In oChanges
                If oChange.Value Is Nothing Then oFields.Remove(oChange.Key) Else oFields(oChange.Key) = oChange.Value
            Next
        End If
        oFields("__EVENTTARGET") = sEventTarget
        oFields("__EVENTARGUMENT") = ""
        Send(HttpMethod.Post, Url, oFields)
    End Sub

    ''' <summary>Clicks an image button: the browser sends its name with .x and .y.</summary>
    Public Sub ClickImage(ByVal sName As String, Optional ByVal oChanges As Dictionary(Of String, String) = Nothing)
        Dim oAll As New Dictionary(Of String, String) From {{sName & ".x", "5"}, {sName & ".y", "5"}}
        If oChanges IsNot Nothing Then
            For Each oChange In oChanges
                oAll(oChange.Key) = oChange.Value
            Next
        End If
        Post("", oAll)
    End Sub

    ''' <summary>The values of the fields whose names end with the suffix, in page order.</summary>
    Public Function Values(ByVal sNameSuffix As String) As List(Of String)
        Return Inputs(sNameSuffix).Select(Function(sInput) If(Attribute(sInput, "value"), "")).ToList()
    End Function

    ''' <summary>The names of the fields whose names end with the suffix, in page order.</summary>
    Public Function FieldNames(ByVal sNameSuffix As String) As List(Of String)
        Return Inputs(sNameSuffix).Select(Function(sInput) Attribute(sInput, "name")).ToList()
    End Function

    Public Function FieldName(ByVal sNameSuffix As String) As String
        Return FieldNames(sNameSuffix).First()
    End Function

    ''' <summary>The page's input tags whose names end with the suffix, in page order.</summary>
    Private Function Inputs(ByVal sNameSuffix As String) As IEnumerable(Of String)
        Return Regex.Matches(Html, "<input\b[^>]*>").Cast(Of Match)().Select(Function(m) m.Value).
            Where(Function(sInput) If(Attribute(sInput, "name"), "").EndsWith(sNameSuffix))
    End Function

    Private Shared Function Attribute(ByVal sTag As String, ByVal sName As String) As String
        Dim oMatch As Match = Regex.Match(sTag, "\s" & sName & "=""([^""]*)""")
        Return If(oMatch.Success, WebUtility.HtmlDecode(oMatch.Groups(1).Value), Nothing)
    End Function
End Class

''' <summary>The site's database, reached through the connection string in src/web.config.</summary>
Public Module Database
    Private ReadOnly ConnectionString As String =
        XDocument.Load(IO.Path.Combine(SiteSession.SourceFolder, "web.config")).Descendants("add").
            First(Function(e) CStr(e.Attribute("name")) = "Stores").Attribute("connectionString").Value

    ''' <summary>Runs the SQL with the values as @p0, @p1, … and returns the first column of the first row.</summary>
    Public Function Sql(ByVal sSql As String, ByVal ParamArray oValues() As Object) As Object
        Using oCon As New NpgsqlConnection(ConnectionString)
            oCon.Open()
            Using oCmd As New NpgsqlCommand(sSql, oCon)
                For i As Integer = 0 To oValues.Length - 1
                    oCmd.Parameters.AddWithValue("p" & i, oValues(i))
                Next
                Return oCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>A fresh code, so that each test's rows stand apart from every other run's.</summary>
    Public Function NewCode() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Public Sub AddCategory(ByVal sCode As String, ByVal sName As String)
        Sql("INSERT INTO medicine_category (mc_code, mcc_desc) VALUES (@p0, @p1)", sCode, sName)
    End Sub

    ''' <summary>Adds an item of the category with its sales, each a (day, quantity).</summary>
    Public Sub AddItem(ByVal sCode As String, ByVal sName As String, ByVal sCategory As String, ByVal ParamArray oSales() As (Day As Date, Quantity As Decimal))
        Sql("INSERT INTO item (it_code, itc_desc, mc_code) VALUES (@p0, @p1, @p2)", sCode, sName, sCategory)
        For Each oSale In oSales
            Sql("INSERT INTO pharmacy_sale (it_code, sale_date, quantity) VALUES (@p0, @p1, @p2)", sCode, oSale.Day, oSale.Quantity)
        Next
    End Sub
End Module
