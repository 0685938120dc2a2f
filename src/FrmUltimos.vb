''' <summary>
''' Passes the chosen count (10 to 3000, default 100) to FrmBrowser.BuscaUltimosChats, then closes.
''' </summary>
Public Class FrmUltimos
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        FrmBrowser.BuscaUltimosChats(NumUlti.Value)
        Me.Close()

    End Sub

End Class
