Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>Uses the page served by the test command as a browser does: keeps the session cookie and posts the
''' form back with the fields the page holds, leaving out disabled fields and buttons.</summary>
Public Class PageClient
    Public Const Site As String = "http://127.0.0.1:8086"
    Private ReadOnly _http As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Property Html As String
    Public Property Address As Uri

    Public Shared Function SignIn(ByVal userCode As String) As PageClient
        Dim client As New PageClient()
        client.Open(Site & "/Login.aspx?UserCode=" & userCode & "&UserName=Anil%20Kumar&HoCode=H1")
        Return client
    End Function

    Public Sub Open(ByVal url As String)
        Dim response As HttpResponseMessage = _http.GetAsync(url).Result
        Address = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>Posts the form back for the control whose name ends with target, setting the named fields first
    ''' (names likewise by their end). An image button posts its .x and .y fields, any other its __EVENTTARGET.</summary>
    Public Sub PostBack(ByVal target As String, ParamArray ByVal nameValues() As String)
        Html = Send(target, False, nameValues)
    End Sub

    ''' <summary>Posts as the update panel does and returns its partial answer.</summary>
    Public Function PartialPostBack(ByVal target As String, ParamArray ByVal nameValues() As String) As String
        Return Send(target, True, nameValues)
    End Function

    ''' <summary>The value of the field whose name ends with name, or Nothing where it has none.</summary>
    Public Function Value(ByVal name As String) As String
        Return Attribute(Input(name), "value")
    End Function

    ''' <summary>How many patients the list holds.</summary>
    Public Function ListedRows() As Integer
        Return Regex.Matches(Html, "<label class=""LblPid"">").Count
    End Function

    Public Function IsDisabled(ByVal name As String) As Boolean
        Return Attribute(Input(name), "disabled") IsNot Nothing
    End Function

    Private Function Send(ByVal target As String, ByVal isPartial As Boolean, ByVal nameValues() As String) As String
        Dim form As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type As String = Attribute(tag.Value, "type")
            If Attribute(tag.Value, "disabled") Is Nothing AndAlso type <> "button" AndAlso type <> "image" Then
                form(Attribute(tag.Value, "name")) = If(Attribute(tag.Value, "value"), "")
            End If
        Next
        For i As Integer = 0 To nameValues.Length - 1 Step 2
            form(Attribute(Input(nameValues(i)), "name")) = nameValues(i + 1)
        Next
        Dim targetTag As String = Input(target)
        Dim targetName As String = Attribute(targetTag, "name")
        If Attribute(targetTag, "type") = "image" Then
            form(targetName & ".x") = "8"
            form(targetName & ".y") = "8"
        Else
            form("__EVENTTARGET") = targetName
        End If
        If isPartial Then
            form("ScriptManager1") = "updMessage|" & targetName
            form("__ASYNCPOST") = "true"
        End If
        Dim request As New HttpRequestMessage(HttpMethod.Post, Address) With {.Content = New FormUrlEncodedContent(form)}
        If isPartial Then request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Return _http.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The last input tag whose name is name or ends with $name.</summary>
    Private Function Input(ByVal name As String) As String
        Return Regex.Matches(Html, "<input\b[^>]*\bname=""([^""]*\$)?" & Regex.Escape(name) & """[^>]*>").Cast(Of Match)().Last().Value
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

End Class
