' Stand-in for the WebView2 control (Microsoft.Web.WebView2), a renderer that needs Windows and
' its Edge runtime. It fetches each page for real over HTTP(S) and has no JavaScript engine: it
' answers only the script that asks for document.documentElement.outerHTML.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.Core

    Public Class CoreWebView2Environment
        ''' <summary>
        ''' Both folders are ignored here; WebView2 uses them to choose the browser runtime and the
        ''' user-data folder.
        ''' </summary>
        Public Shared Function CreateAsync(Optional browserExecutableFolder As String = Nothing, Optional userDataFolder As String = Nothing) As Task(Of CoreWebView2Environment)
            Return Task.FromResult(New CoreWebView2Environment())
        End Function
    End Class

    Public Class CoreWebView2
    End Class

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs

        Public Sub New(exito As Boolean)
            IsSuccess = exito
        End Sub

        Public ReadOnly Property IsSuccess As Boolean
    End Class

End Namespace

Namespace Microsoft.Web.WebView2.WinForms

    Public Class WebView2
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        Private Shared ReadOnly cliente As New HttpClient()
        Private fuente As Uri
        Private html As String = ""

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        Public Property AllowExternalDrop As Boolean
        Public Property CreationProperties As Object
        Public Property DefaultBackgroundColor As Color
        Public Property ZoomFactor As Double
        Public ReadOnly Property CoreWebView2 As CoreWebView2

        Public Property Source As Uri
            Get
                Return fuente
            End Get
            Set(value As Uri)
                fuente = value
                Navegar(value)
            End Set
        End Property

        ''' <summary>
        ''' The environment is ignored and the task completes at once, whereas WebView2 starts its
        ''' browser process asynchronously.
        ''' </summary>
        Public Function EnsureCoreWebView2Async(Optional environment As CoreWebView2Environment = Nothing) As Task
            _CoreWebView2 = New CoreWebView2()
            Return Task.CompletedTask
        End Function

        ' Descarga la página y avisa en el hilo de la interfaz, con IsSuccess en False si falló.
        Private Async Sub Navegar(destino As Uri)
            Dim exito As Boolean = True
            Try
                html = Await cliente.GetStringAsync(destino)
            Catch ex As Exception
                html = ""
                exito = False
            End Try
            Text = destino.ToString()
            Invalidate()
            RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs(exito))
        End Sub

        Public Function ExecuteScriptAsync(script As String) As Task(Of String)
            If script.Contains("document.documentElement.outerHTML") Then
                Return Task.FromResult(JsonConvert.ToString(html))
            End If
            Return Task.FromResult("null")
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' Draws the address and raw HTML as text rather than rendering the page.
            e.Graphics.Clear(DefaultBackgroundColor)
            TextRenderer.DrawText(e.Graphics, Text & vbCrLf & html, Font, ClientRectangle, Color.Black, TextFormatFlags.WordBreak)
        End Sub

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
