' Stand-in for AxSHDocVw.AxWebBrowser, the Windows Forms wrapper of Internet Explorer's ActiveX web
' browser control, which needs COM and is not to be had here. It has the members that SMSForm and
' its designer use. Navigate really fetches the address over HTTP (through the proxy that
' http_proxy names) and shows the page's text; like the real control it only starts the load.
Imports System.ComponentModel
Imports System.Net
Imports System.Text.RegularExpressions

Namespace AxSHDocVw
Public Class AxWebBrowser
    Inherits System.Windows.Forms.Label
    Implements ISupportInitialize

    Public Property ContainingControl As ContainerControl
    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Sub Navigate(ByVal URL As String, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object)
        Dim client As New WebClient
        AddHandler client.DownloadStringCompleted, Sub(sender, e)
                                                       If e.Error Is Nothing Then
                                                           Text = Regex.Replace(e.Result, "<[^>]*>", "").Trim()
                                                       Else
                                                           Text = e.Error.Message
                                                       End If
                                                   End Sub
        client.DownloadStringAsync(New Uri(URL))
    End Sub
End Class
End Namespace
