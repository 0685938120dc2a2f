Public Class ScraperTests

    <Fact>
    Public Sub RecorreLasPaginasDeCadaPalabraYExportaLosTelefonos()
        ' The file named here is read after the run and must hold exactly the exported phones, one
        ' per line.
        Dim archivo = Ui.NuevoArchivo()
        Ui.Correr(Async Function()
                      Dim buscador As New FrmScraper()
                      buscador.Show()
                      For Each palabra In {"dentista", "plomero"}
                          buscador.txtKeyword.Text = palabra
                          buscador.btnAgregarKeyword.PerformClick()
                      Next
                      buscador.txtNumPaginas.Value = 2
                      buscador.cmbPais.SelectedItem = "México (+52)"
                      buscador.cmbTipoWeb.SelectedItem = "facebook.com"
                      ' BeginInvoke queues the click on the message loop, so this method moves on
                      ' to the wait at once.
                      buscador.BeginInvoke(Sub() buscador.btnBuscar.PerformClick())
                      Await Ui.Esperar(Function() Ui.Mensajes.Contains("Resultados exportados correctamente."), 90)
                      Application.OpenForms.OfType(Of FrmBrowserScraper)().Single().Close()
                      Assert.Contains("Búsqueda completada.", Ui.Mensajes)
                  End Function)
        ' A +57 number appears although Mexico is chosen, because a number with its own prefix
        ' keeps it.
        Assert.Equal({"+525512345678", "+523336162020", "+528183401234", "+573001234567"}.OrderBy(Function(t) t),
                     File.ReadAllLines(archivo).OrderBy(Function(t) t))
    End Sub

    <Fact>
    Public Sub NormalizarTelefonoAceptaDeDiezATreceCaracteresYPoneElPrefijo()
        ' Nine digits are too short and fourteen too long, so both give an empty string.
        Assert.Equal("", FrmBrowserScraper.NormalizarTelefono("123 456 789", "52"))
        Assert.Equal("", FrmBrowserScraper.NormalizarTelefono("55 1234 5678 9012", "52"))
        Assert.Equal("+525512345678", FrmBrowserScraper.NormalizarTelefono("(55) 1234-5678", "52"))
        Assert.Equal("+525512345678", FrmBrowserScraper.NormalizarTelefono("55.1234.5678", "+52"))
        Assert.Equal("+525512345678", FrmBrowserScraper.NormalizarTelefono("+52 55 1234 5678", "52"))
        Assert.Equal("+573001234567", FrmBrowserScraper.NormalizarTelefono("+57 300 123 4567", "52"))
    End Sub

    <Fact>
    Public Sub LaUrlLlevaElPrefijoDelPaisLaPalabraYElSitio()
        Ui.Correr(Async Function()
                      Dim buscador As New FrmScraper()
                      Dim prefijo = Ui.Llamar(buscador, "ObtenerPrefijoPais", "Panamá (+507)")
                      ' The prefix's + is encoded as %2B and the space inside the keyword as %20,
                      ' while the parts are joined by a literal +.
                      Assert.Equal("https://www.google.com/search?q=%2B507+dentista%20cdmx+site:facebook.com",
                                   Ui.Llamar(buscador, "GenerarUrlBusqueda", prefijo, "dentista cdmx", "facebook.com"))
                  End Function)
    End Sub

    <Fact>
    Public Sub SinPalabraClaveAvisa()
        Ui.Correr(Async Function()
                      Dim buscador As New FrmScraper()
                      buscador.Show()
                      buscador.txtKeyword.Text = "   "
                      buscador.btnAgregarKeyword.PerformClick()
                      buscador.btnBuscar.PerformClick()
                      ' The blank keyword is refused on adding, so the search then finds no
                      ' keyword at all.
                      Assert.Equal({"Por favor, ingresa una palabra clave.", "Por favor, agrega al menos una palabra clave y el número de páginas."}, Ui.Mensajes)
                      Assert.Empty(Application.OpenForms.OfType(Of FrmBrowserScraper)())
                  End Function)
    End Sub
End Class
