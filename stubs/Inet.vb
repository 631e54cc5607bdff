' Stand-in for the Microsoft Internet Transfer ActiveX control (AxInetCtlsObjects.AxInet). It is
' invisible at run time, as in VB6; OpenURL fetches a page through System.Net.
Imports System.ComponentModel
Imports System.Net

Namespace AxInetCtlsObjects

    Public Class AxInet
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            Visible = False
        End Sub

        ''' <summary>The ActiveX state saved by the designer; kept, not read.</summary>
        Public Property OcxState As AxHost.State

        ''' <summary>
        ''' Fetches URL and returns the response body as text. A failure (no connection, an HTTP
        ''' error status) raises the WebException to the caller.
        ''' </summary>
        Public Function OpenURL(ByVal URL As String) As String
            Using client As New WebClient()
                client.Encoding = System.Text.Encoding.UTF8
                Return client.DownloadString(URL)
            End Using
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
