Imports System.Net
Imports System.IO
Imports System.Xml.XPath
Public Class CNet
    ' Open URL and return the Html code
    Public Shared Function OpenURL(ByVal sURL As String) As String
        Try
            Dim strHtml As String, sResult$ = ""
            Dim wHttp As HttpWebRequest
            wHttp = HttpWebRequest.Create(sURL)

            Dim wResponse As HttpWebResponse
            wResponse = wHttp.GetResponse()

            Dim s As StreamReader
            s = New StreamReader(wResponse.GetResponseStream())

            strHtml = s.ReadLine

            ' ReadLine drops line breaks, so lines "a" and "b" come back joined as "ab".
            While strHtml IsNot Nothing
                sResult &= strHtml
                strHtml = s.ReadLine
            End While
            s.Close()
            wResponse.Close()

            OpenURL = sResult
        Catch
            ' Any failure goes to the caller, which reports it.
            Throw
        End Try
    End Function
End Class
Public Class CNet2
    ' Open URL and return the Html code
    Public Shared Function OpenURL(ByVal sURL As String) As String
        Try
            Dim strHtml As String, sResult$ = ""
            Dim wHttp As HttpWebRequest
            wHttp = HttpWebRequest.Create(sURL)

            Dim wResponse As HttpWebResponse
            wResponse = wHttp.GetResponse()

            Dim s As StreamReader
            s = New StreamReader(wResponse.GetResponseStream())

            strHtml = s.ReadLine

            While strHtml IsNot Nothing
                sResult &= strHtml
                strHtml = s.ReadLine
            End While
            s.Close()
            wResponse.Close()

            OpenURL = sResult
        Catch
            ' Unlike CNet, a failure returns Nothing in place of the page, and the program keeps
            ' running.
            Return Nothing
        End Try
    End Function
End Class
