Imports System.Text.RegularExpressions

''' <summary>
''' Ventana de WhatsApp Web. Prepara su WebView2 como FrmBrowserScraper y carga la lista de chats;
''' BuscaUltimosChats exporta los números de los chats más recientes, en el orden en que aparecen.
''' </summary>
Public Class FrmBrowser

    Private Async Sub FrmBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Await FrmBrowserScraper.IniciarWebView2(WebView2WhatsApp)
            WebView2WhatsApp.Source = New Uri("https://web.whatsapp.com/")
        Catch ex As Exception
            MessageBox.Show($"Error al inicializar WebView2: {ex.Message}")
        End Try
    End Sub

    ' Exporta los últimos leads recibidos: la lista de chats va del más reciente al más antiguo
    Public Async Sub BuscaUltimosChats(cantidad As Integer)
        If WebView2WhatsApp.CoreWebView2 Is Nothing Then
            MessageBox.Show("El navegador no está listo.")
            Return
        End If

        Dim html As String = Await FrmBrowserScraper.ObtenerHtml(WebView2WhatsApp)
        Dim telefonos As New List(Of String)
        For Each match As Match In FrmBrowserScraper.regexTelefono.Matches(html)
            ' Los números de WhatsApp llevan ya su prefijo internacional
            Dim telefono As String = FrmBrowserScraper.NormalizarTelefono(match.Value, "")
            If telefono <> "" AndAlso Not telefonos.Contains(telefono) AndAlso telefonos.Count < cantidad Then
                telefonos.Add(telefono)
            End If
        Next
        FrmBrowserScraper.ExportarResultados(telefonos)
    End Sub

End Class
