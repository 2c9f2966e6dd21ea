' Stand-in for MSXML2.ServerXMLHTTP, which CClient makes with CreateObject: open, setRequestHeader,
' send and responseText, doing the real HTTP request. The body goes out as UTF-8, as MSXML sends
' a string body.
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices

Namespace MSXML2
    <ProgId("MSXML2.ServerXMLHTTP")>
    Public Class ServerXMLHTTP
        Private mRequest As HttpWebRequest
        Private mResponseText As String = ""

        ''' <summary>
        ''' Async is ignored here: send always blocks, unlike MSXML with async True.
        ''' </summary>
        Public Sub open(method As String, url As String, Optional async As Object = Nothing)
            mRequest = CType(WebRequest.Create(url), HttpWebRequest)
            mRequest.Method = method
        End Sub

        Public Sub setRequestHeader(header As String, value As String)
            If String.Equals(header, "Content-Type", StringComparison.OrdinalIgnoreCase) Then
                mRequest.ContentType = value
            Else
                mRequest.Headers(header) = value
            End If
        End Sub

        Public Sub send(Optional body As Object = Nothing)
            If body IsNot Nothing Then
                Dim data As Byte() = Text.Encoding.UTF8.GetBytes(CStr(body))
                Using stream As Stream = mRequest.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                End Using
            End If
            ' An HTTP error status throws here; MSXML returns it instead.
            Using response As WebResponse = mRequest.GetResponse(), reader As New StreamReader(response.GetResponseStream(), Text.Encoding.UTF8)
                mResponseText = reader.ReadToEnd()
            End Using
        End Sub

        Public ReadOnly Property responseText As String
            Get
                Return mResponseText
            End Get
        End Property
    End Class
End Namespace
