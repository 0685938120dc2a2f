Imports System.Net.Http
Imports LordaNia.My

Public Class LoginTests

    ''' <summary>
    ''' The fields are filled after Show, so the arguments replace whatever the form put there while
    ''' loading, such as saved settings.
    ''' </summary>
    Private Shared Function Abrir(usuario As String, token As String) As FrmLogin
        Dim login As New FrmLogin()
        login.Show()
        login.TxtUser.Text = usuario
        login.txtPass.Text = token
        Return login
    End Function

    ' Login con esos datos: da su único mensaje y termina el programa
    Private Shared Sub LoginTermina(usuario As String, token As String, mensaje As String)
        Ui.Correr(Async Function()
                      Dim login = Abrir(usuario, token)
                      ' Checked before the click, so spaces are expected to vanish as soon as the
                      ' text is set.
                      Assert.Equal(usuario.Replace(" ", ""), login.TxtUser.Text)
                      login.BtnLogin.PerformClick()
                      ' The list must hold that single text, and the form must already be disposed
                      ' by the time PerformClick returns.
                      Assert.Equal({mensaje}, Ui.Mensajes)
                      Assert.True(login.IsDisposed)
                  End Function)
    End Sub

    <Fact>
    Public Sub EmpiezaConLosAjustesGuardadosYLaVersion()
        MySettings.Default.usuario = "ana@correo.example"
        MySettings.Default.token = "tok-ana"
        Ui.Correr(Async Function()
                      Dim app As New MyApplication()
                      Ui.Llamar(app, "OnCreateMainForm")
                      ' MainForm is protected on the application base class, hence reflection with
                      ' NonPublic; assigning it to a FrmLogin variable checks the startup form's
                      ' type.
                      Dim login As FrmLogin = GetType(MyApplication).GetProperty("MainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(app)
                      login.Show()
                      Assert.Equal("ana@correo.example", login.TxtUser.Text)
                      Assert.Equal("tok-ana", login.txtPass.Text)
                      Assert.StartsWith("Versión: ", login.LabelVersion.Text)
                  End Function)
    End Sub

    <Fact>
    Public Sub UnaLicenciaRechazadaDaSuMensajeYTerminaElPrograma()
        LoginTermina("ana@correo.example", "tok-ana", "La licencia no tiene acceso")
    End Sub

    <Fact>
    Public Sub LosCamposVaciosDanSuMensajeYLosEspaciosSeQuitan()
        LoginTermina("", "tok-ana", "Usuario Vacio")
        ' A token of only spaces counts as empty, and the space inside the user is removed before
        ' the click.
        LoginTermina("ana @correo.example", "  ", "Token Vacio")
    End Sub

    <Fact>
    Public Sub SinLicenciaParaEsosDatosHayUnError()
        ' This token is expected to match no licence record, which gives a different message from
        ' a refused licence.
        LoginTermina("ana@correo.example", "otro-token", "Hay un error con los datos")
    End Sub

    <Fact>
    Public Sub SalirTerminaYElEnlaceDeSoporteAbreWhatsApp()
        Ui.Correr(Async Function()
                      Dim login = Abrir("", "")
                      Ui.Clic(login.LinkLabel1)
                      Await Ui.Esperar(Function() Ui.UrlsAbiertas().Contains("https://wa.me/+15550100000"), 10)
                      login.BtnSalir.PerformClick()
                      Assert.Equal({"Cerrando la Aplicacion"}, Ui.Mensajes)
                      Assert.True(login.IsDisposed)
                  End Function)
    End Sub

    <Fact>
    Public Sub LogUserInGuardaLosAjustesYMuestraLaVentanaPrincipal()
        Ui.Correr(Async Function()
                      Dim login = Abrir("ana@correo.example", "tok-ana")
                      Ui.Llamar(login, "LogUserIn", New FrmLogin.Attributes With {.membresia = "Trimestral", .fvenc = "2027-03-01"})
                      ' Reload rereads the stored settings, so the assertion below proves they
                      ' were saved and not only set in memory.
                      MySettings.Default.Reload()
                      Assert.Equal({"Trimestral", "2027-03-01", "ana@correo.example", "tok-ana", login.GetHardwareID(), "127.0.0.1"},
                                   {MySettings.Default.membresia, MySettings.Default.fvenc, MySettings.Default.usuario,
                                    MySettings.Default.token, MySettings.Default.hardwareid, MySettings.Default.publicIp})
                      Assert.False(login.Visible)
                      Assert.True(MyProject.Forms.FrmMain.Visible)
                      ' Closing FrmMain runs its FormClosed handler, which calls Application.Exit.
                      MyProject.Forms.FrmMain.Close()
                  End Function)
    End Sub

    <Fact>
    Public Sub UpdateLicenseDevicesGuardaDispositivosEIpEnLaLicencia()
        Ui.Correr(Async Function()
                      Dim login = Abrir("", "")
                      Ui.Llamar(login, "UpdateLicenseDevices", 1, New List(Of String) From {"equipo-1", "equipo-2"}, New List(Of String) From {"127.0.0.1"})
                      Using cliente As New HttpClient()
                          Dim json = Await cliente.GetStringAsync("http://strapi.licencias.example:1337/api/licencias?filters[token]=tok-ana")
                          Dim licencia = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FrmLogin.RootObject)(json).data(0).attributes
                          Assert.Equal({"equipo-1", "equipo-2"}, licencia.devices)
                          Assert.Equal({"127.0.0.1"}, licencia.publicIp)
                      End Using
                  End Function)
    End Sub
End Class
