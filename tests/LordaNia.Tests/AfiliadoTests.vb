Imports LordaNia.My

Public Class AfiliadoTests

    ''' <summary>
    ''' The token is saved before the form is created, so the form's loading already sees it.
    ''' </summary>
    Private Shared Function AbrirAfiliado(token As String) As FrmAfiliado
        MySettings.Default.token = token
        Dim afiliado As New FrmAfiliado()
        afiliado.Show()
        Return afiliado
    End Function

    <Fact>
    Public Sub MuestraElEnlaceLasVentasYSuTotal()
        Ui.Correr(Async Function()
                      Dim afiliado = AbrirAfiliado("tok-ana")
                      Await Ui.Esperar(Function() afiliado.lblTotalMonto.Text.StartsWith("Total Monto:"))
                      Assert.Equal("Crear Demo Aqui", afiliado.lblEnlaceDemo.Text)
                      Assert.Equal("https://ventas.example/afiliado?ref=dG9rLWFuYQ", afiliado.LinkAfil.Text)
                      ' IsNewRow drops the empty placeholder row that a DataGridView adds at the
                      ' end when users may add rows.
                      Dim filas = afiliado.grillaVentas.Rows.Cast(Of DataGridViewRow)().Where(Function(f) Not f.IsNewRow)
                      ' Each row is joined with | and both sides are sorted, so the grid may list
                      ' the two sales in any order.
                      Assert.Equal({"tok-ana|2026-11-20|45.5|c-2|R-2", "tok-ana|2026-11-02|105|c-1|R-1"}.OrderBy(Function(f) f),
                                   filas.Select(Function(f) String.Join("|", f.Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value))).OrderBy(Function(f) f))
                      ' 45.5 plus 105 gives 150.5; the expected text is built with C2 in the
                      ' current culture, so no currency symbol is fixed.
                      Assert.Equal("Total Monto: " & 150.5D.ToString("C2"), afiliado.lblTotalMonto.Text)
                      Ui.Clic(afiliado.LinkAfil)
                      Assert.Equal(afiliado.LinkAfil.Text, Clipboard.GetText())
                      Ui.Clic(afiliado.lblEnlaceDemo)
                      Await Ui.Esperar(Function() Ui.UrlsAbiertas().Contains("https://demo.example/"), 10)
                      ' The only expected message comes from copying the link; opening the demo
                      ' adds none.
                      Assert.Equal({"¡Enlace copiado al portapapeles!"}, Ui.Mensajes)
                  End Function)
    End Sub

    <Fact>
    Public Sub QuienNoEsAfiliadoOTieneVentasLoSabe()
        Ui.Correr(Async Function()
                      Dim afiliado = AbrirAfiliado("tok-luis")
                      ' For this account the form is expected to close itself, so the test waits
                      ' for disposal before reading the first message.
                      Await Ui.Esperar(Function() afiliado.IsDisposed)
                      Assert.Equal("Usted no es un afiliado, por favor consulte con su proveedor para activar tu cuenta de afiliado.", Ui.Mensajes(0))
                  End Function)
        Ui.Correr(Async Function()
                      Dim afiliado = AbrirAfiliado("tok-sin")
                      Await Ui.Esperar(Function() afiliado.lblTotalMonto.Text.StartsWith("Total Monto:"))
                      Assert.Equal({"No se encontraron ventas para este afiliado."}, Ui.Mensajes)
                      Assert.Equal("Total Monto: " & 0D.ToString("C2"), afiliado.lblTotalMonto.Text)
                  End Function)
    End Sub

    <Fact>
    Public Sub ElTokenSeCodificaEnBase64ParaUrls()
        Ui.Correr(Async Function()
                      ' '???' encodes to Pz8/ and '??>' to Pz8+, so this input checks that /
                      ' becomes _, + becomes -, and the == padding after the final Pw is dropped.
                      Assert.Equal("Pz8_Pz8-Pw", New FrmAfiliado().CodificarTokenBase64Url("?????>?"))
                  End Function)
    End Sub
End Class
