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

            Dim wRepon As HttpWebResponse
            wRepon = wHttp.GetResponse()

            Dim s As StreamReader
            s = New StreamReader(wRepon.GetResponseStream())

            strHtml = s.ReadLine

            ' ReadLine drops line breaks, so lines "a" and "b" come back joined as "ab".
            While strHtml IsNot Nothing
                sResult &= strHtml
                strHtml = s.ReadLine
            End While

            OpenURL = sResult
        Catch
            ' Any failure shows the error, then End stops the whole program, so callers never get
            ' a return value.
            MsgBox(Err.Description)
            End
            Return Err.Description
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

            Dim wRepon As HttpWebResponse
            wRepon = wHttp.GetResponse()

            Dim s As StreamReader
            s = New StreamReader(wRepon.GetResponseStream())

            strHtml = s.ReadLine

            While strHtml IsNot Nothing
                sResult &= strHtml
                strHtml = s.ReadLine
            End While

            OpenURL = sResult
        Catch
            ' Unlike CNet, a failure returns the error text in place of the page, and the program
            ' keeps running.
            Return Err.Description
        End Try
    End Function
End Class
