Imports LordaNia.My

Public Class WhatsAppTests

    <Fact>
    Public Sub ExportaLosDiezChatsMasRecientes()
        ' Sets Ui.Archivo too, so the watcher answers the export's save dialog with this path.
        Dim archivo = Ui.NuevoArchivo()
        Ui.Correr(Async Function()
                      Dim principal = MyProject.Forms.FrmMain
                      principal.Show()
                      principal.BtnWhatsApp.PerformClick()
                      Dim navegador = MyProject.Forms.FrmBrowser
                      Await Ui.Esperar(Function() navegador.WebView2WhatsApp.CoreWebView2 IsNot Nothing)
                      Await Ui.Esperar(Function() FrmBrowserScraper.ObtenerHtml(navegador.WebView2WhatsApp).Result.Contains("chat"))
                      principal.BtnUltimos.PerformClick()
                      Dim ultimos = MyProject.Forms.FrmUltimos
                      ultimos.NumUlti.Value = 10
                      ultimos.Button1.PerformClick()
                      ' Message box texts reach Ui.Mensajes only after the UI-thread timer closes
                      ' each box, so polling avoids a fixed wait.
                      Await Ui.Esperar(Function() Ui.Mensajes.Contains("Resultados exportados correctamente."))
                      Assert.True(ultimos.IsDisposed)
                  End Function)
        ' Runs after Correr has disposed every form; Range(103, 10) reversed gives 112 down to
        ' 103, so the first line must be +573005550112.
        Assert.Equal(Enumerable.Range(103, 10).Reverse().Select(Function(n) $"+573005550{n}"), File.ReadAllLines(archivo))
    End Sub

    <Fact>
    Public Sub SinElNavegadorListoAvisa()
        Ui.Correr(Async Function()
                      Dim ultimos As New FrmUltimos()
                      ultimos.Show()
                      ultimos.Button1.PerformClick()
                      ' Correr clears Mensajes first, so this notice must be the only message,
                      ' with no browser opened beforehand.
                      Assert.Equal({"El navegador no está listo."}, Ui.Mensajes)
                  End Function)
    End Sub
End Class
