Imports System.Reflection
Imports System.Threading
Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs a test on its own UI thread with a message loop, as the program runs. Message boxes are
' closed and their texts kept; a save dialog is answered with Archivo; xdg-open is a script
' that keeps the URLs it gets.
Public Class Ui
    Public Shared ReadOnly Mensajes As New List(Of String)
    Public Shared Archivo As String
    Public Shared ReadOnly Enlaces As String = Path.Combine(Path.GetTempPath(), $"lordania-xdg-{Guid.NewGuid():N}")
    Private Shared ReadOnly Privado As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Shared Sub New()
        Directory.CreateDirectory(Enlaces)
        File.WriteAllText(Path.Combine(Enlaces, "xdg-open"), $"#!/bin/sh{vbLf}echo ""$1"" >> {Enlaces}/urls{vbLf}")
        Diagnostics.Process.Start("chmod", $"+x {Enlaces}/xdg-open").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Enlaces & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Private Shared contexto As SynchronizationContext

    ' Un solo hilo de interfaz para todas las pruebas; Application.Exit termina su bucle y se reinicia
    Private Shared Sub IniciarHilo()
        Dim listo As New ManualResetEventSlim()
        Dim hilo As New Thread(
            Sub()
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                contexto = SynchronizationContext.Current
                ' Mono's own LinkLabel (its painter, its GDI+ calls) sometimes fails under Xvfb; only faults that pass through the program count
                AddHandler Application.ThreadException, Sub(s, e) If Text.RegularExpressions.Regex.IsMatch(e.Exception.ToString(), "at LordaNia\.(?!Tests\.)") Then Mensajes.Add(e.Exception.ToString())
                Dim vigia As New Global.System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler vigia.Tick, AddressOf AtenderDialogos
                listo.Set()
                Do
                    vigia.Start()
                    Application.Run()
                Loop
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.IsBackground = True
        hilo.Start()
        listo.Wait()
    End Sub

    Public Shared Sub Correr(cuerpo As Func(Of Task), Optional segundos As Integer = 60)
        If contexto Is Nothing Then IniciarHilo()
        Mensajes.Clear()
        Dim fallo As Exception = Nothing
        Dim fin As New ManualResetEventSlim()
        contexto.Post(Async Sub(estado)
                          Try
                              Await cuerpo()
                          Catch ex As Exception
                              fallo = ex
                          End Try
                          ' Cada prueba empieza sin ventanas abiertas ni cargas pendientes de la anterior
                          For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                              f.Dispose()
                          Next
                          Await Task.Delay(1500)
                          fin.Set()
                      End Sub, Nothing)
        If Not fin.Wait(segundos * 1000) Then Throw New TimeoutException("La prueba no terminó")
        If fallo IsNot Nothing Then ExceptionDispatchInfo.Capture(fallo).Throw()
    End Sub

    Private Shared Sub AtenderDialogos(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    If f.Tag IsNot Nothing Then Continue For
                    f.Tag = "visto"
                    Mensajes.Add(CStr(f.GetType().GetField("msgbox_text", Privado).GetValue(f)))
                    f.Close()
                Case "DialogForm"
                    Dim dialogo = f.GetType().GetField("owner", Privado).GetValue(f)
                    Dim campo = Function(n As String) GetType(FileDialog).GetField(n, Privado).GetValue(dialogo)
                    campo("fileNameComboBox").Text = Archivo
                    campo("openSaveButton").PerformClick()
            End Select
        Next
    End Sub

    ' Espera, sin detener la interfaz, a que se cumpla la condición
    Public Shared Async Function Esperar(condicion As Func(Of Boolean), Optional segundos As Integer = 60) As Task
        Dim limite = DateTime.Now.AddSeconds(segundos)
        While Not condicion()
            If DateTime.Now > limite Then Throw New TimeoutException("La condición no se cumplió")
            Await Task.Delay(100)
        End While
    End Function

    ' Clic del usuario en un Label o un enlace de un LinkLabel
    Public Shared Sub Clic(control As Control)
        Dim enlace = TryCast(control, LinkLabel)
        If enlace IsNot Nothing Then
            GetType(LinkLabel).GetMethod("OnLinkClicked", Privado).Invoke(enlace, {New LinkLabelLinkClickedEventArgs(enlace.Links(0))})
        Else
            GetType(Control).GetMethod("OnClick", Privado).Invoke(control, {EventArgs.Empty})
        End If
    End Sub

    Public Shared Function Llamar(objeto As Object, metodo As String, ParamArray args As Object()) As Object
        Return objeto.GetType().GetMethod(metodo, Privado Or BindingFlags.Public).Invoke(objeto, args)
    End Function

    Public Shared Function UrlsAbiertas() As String()
        Dim urls = Path.Combine(Enlaces, "urls")
        Return If(File.Exists(urls), File.ReadAllLines(urls), {})
    End Function

    Public Shared Function NuevoArchivo() As String
        Archivo = Path.Combine(Path.GetTempPath(), $"lordania-{Guid.NewGuid():N}.txt")
        Return Archivo
    End Function
End Class
