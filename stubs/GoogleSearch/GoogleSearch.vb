' Stand-in for Google's local search (https://www.google.com/search?q=...&tbm=lcl), which can't be reached here.
' Listens on 127.0.0.1 at the port given as its argument and answers GET /search?q=<keywords>,<country>,<city>&tbm=lcl
' with the places in places.txt beside it (country, city, title, type, phone, address, website; tab-separated) whose
' country and city match and whose type or title holds the keywords, three a page. Each result is a link of class VkpGBb
' that opens the same page with that place's details shown; a link with id pnnext opens the next page.
Imports System.Net

Module GoogleSearch

    Private Places As String()()

    Sub Main(ByVal Args() As String)
        Places = IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "places.txt")).Select(Function(Line) Line.Split(vbTab)).ToArray()
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://127.0.0.1:" & Args(0) & "/")
        Listener.Start()
        Console.WriteLine("Listening on http://127.0.0.1:" & Args(0) & "/")
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Query = Context.Request.QueryString
            Dim Body As Byte() = {}
            If Context.Request.Url.AbsolutePath = "/search" AndAlso Query("tbm") = "lcl" AndAlso Query("q") IsNot Nothing Then
                Body = Text.Encoding.UTF8.GetBytes(Page(Query("q"), Val(Query("start")), If(Query("place") Is Nothing, -1, Val(Query("place")))))
                Context.Response.ContentType = "text/html; charset=utf-8"
            Else
                Context.Response.StatusCode = 404
            End If
            Context.Response.OutputStream.Write(Body, 0, Body.Length)
            Context.Response.Close()
        Loop
    End Sub

    Private Function Page(ByVal Q As String, ByVal Start As Integer, ByVal Shown As Integer) As String
        Dim Parts As String() = Q.Split(","c).Select(Function(Part) Part.Trim()).ToArray()
        Dim City As String = Parts.Last(), Country As String = Parts(Parts.Length - 2)
        Dim Keywords As String = String.Join(",", Parts.Take(Parts.Length - 2))
        Dim Found = Places.Where(Function(P) P(0).Equals(Country, StringComparison.OrdinalIgnoreCase) AndAlso P(1).Equals(City, StringComparison.OrdinalIgnoreCase) AndAlso
                                     (P(2).IndexOf(Keywords, StringComparison.OrdinalIgnoreCase) >= 0 OrElse P(3).IndexOf(Keywords, StringComparison.OrdinalIgnoreCase) >= 0)).ToList()
        Dim Link = Function(S As Integer, Place As Integer) "/search?q=" & Uri.EscapeDataString(Q) & "&amp;tbm=lcl&amp;hl=en&amp;start=" & S & If(Place < 0, "", "&amp;place=" & Place)

        Dim Html As New Text.StringBuilder("<!DOCTYPE html><html><head><meta charset=""utf-8""><title>" & WebUtility.HtmlEncode(Q) & "</title></head><body>")
        For i As Integer = Start To Math.Min(Start + 3, Found.Count) - 1
            Html.Append("<div><a class=""VkpGBb"" href=""" & Link(Start, i) & """>" & WebUtility.HtmlEncode(Found(i)(2)) & "</a></div>")
        Next
        If Shown >= 0 AndAlso Shown < Found.Count Then
            Html.Append("<div><h2 class=""SPZz6b"">" & WebUtility.HtmlEncode(Found(Shown)(2)) & "</h2>")
            Html.Append("<div class=""QqG1Sd"">" & WebUtility.HtmlEncode(Found(Shown)(3)) & "</div>")
            Html.Append("<div class=""LrzXr"">" & WebUtility.HtmlEncode(Found(Shown)(4)) & "</div>")
            Html.Append("<div class=""zdqRlf"">" & WebUtility.HtmlEncode(Found(Shown)(5)) & "</div>")
            Html.Append("<a class=""zloOqf"" href=""http://" & WebUtility.HtmlEncode(Found(Shown)(6)) & "/"">" & WebUtility.HtmlEncode(Found(Shown)(6)) & "</a></div>")
        End If
        If Start + 3 < Found.Count Then Html.Append("<a id=""pnnext"" href=""" & Link(Start + 3, -1) & """>Next</a>")
        Return Html.Append("</body></html>").ToString()
    End Function
End Module
