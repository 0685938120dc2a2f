Imports System.Net.Http
Imports LordaNia.My

Public Class PagoTests

    ''' <summary>
    ''' All four settings are set before the form is created, and the first test expects them back
    ''' in TextBox1 to TextBox4.
    ''' </summary>
    Private Shared Function AbrirPago() As FrmPago
        MySettings.Default.usuario = "ana@correo.example"
        MySettings.Default.token = "tok-ana"
        MySettings.Default.membresia = "Trimestral"
        MySettings.Default.fvenc = "2027-03-01"
        Dim pago As New FrmPago()
        pago.Show()
        Return pago
    End Function

    Private Shared Async Function PaginaDelPago(enlace As String) As Task(Of String)
        Using cliente As New HttpClient()
            Return Await cliente.GetStringAsync(enlace)
        End Using
    End Function

    <Fact>
    Public Sub CreaElEnlaceDePagoYLoAbreEnElNavegador()
        Ui.Correr(Async Function()
                      Dim pago = AbrirPago()
                      Assert.Equal({"ana@correo.example", "tok-ana", "Trimestral", "2027-03-01"}, {pago.TextBox1.Text, pago.TextBox2.Text, pago.TextBox3.Text, pago.TextBox4.Text})
                      pago.rbCOP.Checked = True
                      ' The quarterly plan in COP, shown as 422.000, is expected to reach the page
                      ' as the amount 422000.
                      pago.cmbMembresia.SelectedItem = "422.000 P.Col, Trimestral"
                      pago.BtnEpayco.PerformClick()
                      Await Ui.Esperar(Function() pago.linkLabelPago.Text <> "")
                      Assert.Equal("Click en el Enlace de abajo para ir al Portal de pagos", pago.Label10.Text)
                      Dim enlace = pago.linkLabelPago.Text
                      Dim pagina = Await PaginaDelPago(enlace)
                      Assert.Contains("amount: 422000", pagina)
                      Assert.Contains("currency: COP", pagina)
                      Assert.Contains("Trimestral</h1>", pagina)
                      Ui.Clic(pago.linkLabelPago)
                      Await Ui.Esperar(Function() pago.IsDisposed, 10)
                      ' Clicking the link should close the form and open the same address that was
                      ' fetched above.
                      Await Ui.Esperar(Function() Ui.UrlsAbiertas().Contains(enlace), 10)
                  End Function)
    End Sub

    <Fact>
    Public Sub CadaPlanCobraSuMontoEnSuMoneda()
        Ui.Correr(Async Function()
                      Dim pago = AbrirPago()
                      Dim token As String = Await Ui.Llamar(pago, "ObtenerTokenDeEpayco")
                      Dim montos As New List(Of String)
                      For Each moneda In {pago.rbUSD, pago.rbCOP}
                          moneda.Checked = True
                          ' Four plans per currency are expected, in the order Mensual,
                          ' Trimestral, Semestral, Anual, with USD first.
                          For Each plan In pago.cmbMembresia.Items.Cast(Of String)().ToList()
                              pago.cmbMembresia.SelectedItem = plan
                              Dim datos As String = Await Ui.Llamar(pago, "CrearEnlaceDePago", token)
                              Dim pagina = Await PaginaDelPago(Newtonsoft.Json.Linq.JObject.Parse(datos)("routeLink").ToString())
                              ' The whole page is replaced by three captures: a page whose h1 ends
                              ' in Trimestral, with amount 422000 and currency COP, becomes
                              ' 'Trimestral 422000 COP'.
                              montos.Add(Text.RegularExpressions.Regex.Replace(pagina, ".*<h1>[^<]* (\w+)</h1><p>amount: ([\d.]+)</p><p>currency: (\w+)</p>.*", "$1 $2 $3"))
                          Next
                      Next
                      ' Amounts are compared as the page shows them, so USD keeps two decimals and
                      ' COP has none.
                      Assert.Equal({"Mensual 45.00 USD", "Trimestral 105.00 USD", "Semestral 135.00 USD", "Anual 183.00 USD",
                                    "Mensual 182000 COP", "Trimestral 422000 COP", "Semestral 543000 COP", "Anual 736000 COP"}, montos)
                      Assert.Empty(Ui.Mensajes)
                  End Function)
    End Sub

    <Fact>
    Public Sub UnaRespuestaVaciaOSinRouteLinkNoDaEnlace()
        Ui.Correr(Async Function()
                      Dim pago = AbrirPago()
                      Ui.Llamar(pago, "MostrarEnlaceDePago", "")
                      Ui.Llamar(pago, "MostrarEnlaceDePago", "{""id"": 7}")
                      ' An empty reply and a reply without routeLink give two different errors,
                      ' and neither fills the link.
                      Assert.Equal("Error: El enlace de pago no se generó correctamente.", Ui.Mensajes(0))
                      Assert.StartsWith("Error: Ocurrió un problema al procesar el enlace de pago.", Ui.Mensajes(1))
                      Assert.Equal("", pago.linkLabelPago.Text)
                  End Function)
    End Sub
End Class
