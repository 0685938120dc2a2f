Imports LordaNia.My

Public Class MainTests

    <Fact>
    Public Sub CadaBotonAbreSuVentanaYCerrarTerminaElPrograma()
        Ui.Correr(Async Function()
                      Dim principal = MyProject.Forms.FrmMain
                      principal.Show()
                      For Each boton In {principal.BtnWhatsApp, principal.BtnUltimos, principal.BtnScraper, principal.BtnPago, principal.BtnAfiliado}
                          ' Each button only shows its form, so all five end up open at once.
                          boton.PerformClick()
                      Next
                      ' Forms are matched by type, since the buttons open the default instances
                      ' rather than ones the test holds.
                      Dim abiertas = Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType())
                      For Each tipo In {GetType(FrmBrowser), GetType(FrmUltimos), GetType(FrmScraper), GetType(FrmPago), GetType(FrmAfiliado)}
                          Assert.Contains(tipo, abiertas)
                      Next
                      ' Closing runs FrmMain's FormClosed handler, whose Application.Exit closes
                      ' every open form, so none from the program's namespace may remain.
                      principal.Close()
                      Assert.Empty(Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Namespace = "LordaNia"))
                  End Function)
    End Sub
End Class
