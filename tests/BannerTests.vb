Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Drives the page served by start.sh as a browser does: GET it, then post it back for a banner.
''' </summary>
Public Class BannerTests

    Const Pagina As String = "http://127.0.0.1:8080/inscriptosrazumney.aspx"
    ''' <summary>
    ''' Redirects are not followed, so tests can read the 302 status and its Location header instead
    ''' of fetching the target site; one client is shared by all tests.
    ''' </summary>
    Shared ReadOnly Cliente As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})

    ''' <summary>
    ''' Acts like a browser postback: it GETs a fresh page, copies its __VIEWSTATE and
    ''' __EVENTVALIDATION hidden values into the caller's dictionary, and posts that dictionary
    ''' back.
    ''' </summary>
    Private Shared Function Clic(ByVal Campos As Dictionary(Of String, String)) As HttpResponseMessage
        Dim str_Html As String = Cliente.GetStringAsync(Pagina).Result
        ' The lazy match expects name to come before value inside the same tag; a field that isn't
        ' found is simply not added.
        For Each m As Match In Regex.Matches(str_Html, "name=""(__VIEWSTATE|__EVENTVALIDATION)"".*?value=""([^""]*)""")
            Campos(m.Groups(1).Value) = m.Groups(2).Value
        Next
        Return Cliente.PostAsync(Pagina, New FormUrlEncodedContent(Campos)).Result
    End Function

    ''' <summary>
    ''' Posting just __EVENTTARGET raises the named link button's click, as its __doPostBack script
    ''' would.
    ''' </summary>
    Private Shared Function Clic(ByVal Control As String) As HttpResponseMessage
        Return Clic(New Dictionary(Of String, String) From {{"__EVENTTARGET", Control}})
    End Function

    Private Shared Sub Logueado(ByVal Banner As String)
        ' Only the last line of the site's log is checked, found by going four folders up from the
        ' test output into src.
        Dim str_Ultima As String = IO.File.ReadAllLines(IO.Path.Combine(AppContext.BaseDirectory, "../../../../src/App_Data/LogBanner.txt")).Last()
        ' Each log line is a timestamp, the page name, the banner label and user 0, separated by
        ' tabs.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\tMDP_Inscriptosrazumney\t" & Banner & "\t0$", str_Ultima)
    End Sub

    Private Shared Sub Redirige(ByVal Respuesta As HttpResponseMessage, ByVal Banner As String, ByVal Url As String)
        Assert.Equal(HttpStatusCode.Found, Respuesta.StatusCode)
        Assert.Equal(Url, Respuesta.Headers.Location.ToString())
        Logueado(Banner)
    End Sub

    <Fact>
    Public Sub RendersSixBanners()
        Dim str_Html As String = Cliente.GetStringAsync(Pagina).Result
        For Each str_Id As String In {"lnb_Secotur", "lnb_gsancho", "lnb_Eriba1", "lnb_Eriba2", "lnb_Mygood", "ibu_Mygood"}
            Assert.Contains("id=""" & str_Id & """", str_Html)
        Next
    End Sub

    <Fact>
    Public Sub Secontur()
        Redirige(Clic("lnb_Secotur"), "Secontur", "http://www.secontur.com/index1.htm")
    End Sub

    <Fact>
    Public Sub LauraMedinaLogsAndStays()
        Dim Respuesta As HttpResponseMessage = Clic("lnb_gsancho")
        ' This banner posts back without redirecting, so the page answers 200 and only the log
        ' line is checked.
        Assert.Equal(HttpStatusCode.OK, Respuesta.StatusCode)
        Logueado("Laura Medina")
    End Sub

    <Fact>
    Public Sub Eriba()
        Redirige(Clic("lnb_Eriba1"), "Eriba", "http://www.eriba.com.ar/")
        Redirige(Clic("lnb_Eriba2"), "Eriba", "http://www.eriba.com.ar/")
    End Sub

    <Fact>
    Public Sub MyGoodBridge()
        Redirige(Clic("lnb_Mygood"), "MyGoodBridge", "http://www.mygoodbridge.com.ar/")
        ' An image button is clicked by posting its .x and .y click coordinates, here 5 and 5,
        ' rather than __EVENTTARGET.
        Redirige(Clic(New Dictionary(Of String, String) From {{"ibu_Mygood.x", "5"}, {"ibu_Mygood.y", "5"}}), "MyGoodBridge", "http://www.mygoodbridge.com.ar/")
    End Sub

End Class
