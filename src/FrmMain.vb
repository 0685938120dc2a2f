''' <summary>
''' Ventana principal, que FrmLogin muestra cuando la licencia es aceptada. Abre cada herramienta;
''' al cerrarla termina el programa, porque FrmLogin sigue oculto detrás.
''' </summary>
Public Class FrmMain

    Private Sub BtnWhatsApp_Click(sender As Object, e As EventArgs) Handles BtnWhatsApp.Click
        FrmBrowser.Show()
    End Sub

    Private Sub BtnUltimos_Click(sender As Object, e As EventArgs) Handles BtnUltimos.Click
        FrmUltimos.Show()
    End Sub

    Private Sub BtnScraper_Click(sender As Object, e As EventArgs) Handles BtnScraper.Click
        FrmScraper.Show()
    End Sub

    Private Sub BtnPago_Click(sender As Object, e As EventArgs) Handles BtnPago.Click
        FrmPago.Show()
    End Sub

    Private Sub BtnAfiliado_Click(sender As Object, e As EventArgs) Handles BtnAfiliado.Click
        FrmAfiliado.Show()
    End Sub

    Private Sub FrmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Application.Exit()
    End Sub

End Class
