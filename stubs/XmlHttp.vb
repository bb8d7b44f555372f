' Stand-ins for the COM objects WinHttp.WinHttpRequest.5.1 and Msxml2.XMLHTTP, which CreateObject can't make here:
' classes with those ProgIds that make the real HTTP request through System.Net.
Imports System.Runtime.InteropServices

<ProgId("WinHttp.WinHttpRequest.5.1")>
Public Class WinHttpRequest
    Private Request As Net.HttpWebRequest
    Public status As Integer
    Public statusText As String
    Public responseText As String

    Public Sub open(Method As String, Url As String, Optional Async As Boolean = False)
        Request = Net.WebRequest.Create(Url)
        Request.Method = Method
    End Sub

    'An HTTP error status is a response too; a host that can't be reached throws, as the COM objects do.
    Public Sub send(Optional Body As String = "")
        If Request.Method <> "GET" Then
            Using Writer As New IO.StreamWriter(Request.GetRequestStream())
                Writer.Write(Body)
            End Using
        End If
        Dim Response As Net.HttpWebResponse
        Try
            Response = Request.GetResponse()
        Catch ex As Net.WebException When ex.Response IsNot Nothing
            Response = ex.Response
        End Try
        status = Response.StatusCode
        statusText = Response.StatusDescription
        Using Reader As New IO.StreamReader(Response.GetResponseStream())
            responseText = Reader.ReadToEnd()
        End Using
    End Sub
End Class

<ProgId("Msxml2.XMLHTTP")>
Public Class XMLHTTP
    Inherits WinHttpRequest
End Class
