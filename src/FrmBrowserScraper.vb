Imports Microsoft.Web.WebView2.Core
Imports System.Text.RegularExpressions
Imports System.IO
Imports Microsoft.Web.WebView2.WinForms

''' <summary>
''' Drives an unattended crawl: a load starts the first results page, and each finished navigation
''' scrapes the page and starts the next one. This chain keeps going until every page of every
''' keyword is done, and then the form exports the collected numbers.
''' </summary>
Public Class FrmBrowserScraper
    Private url As String
    Private numPaginas As Integer
    ''' <summary>
    ''' Shared across all keywords and pages, so a number found on several pages or searches is
    ''' stored and exported once.
    ''' </summary>
    Private resultados As New HashSet(Of String) ' HashSet garantiza unicidad
    ''' <summary>
    ''' The page number counts from 1 and is reset to 1 for each new keyword; it advances once per
    ''' completed navigation.
    ''' </summary>
    Private currentPage As Integer = 1
    Private keywords As List(Of String) ' Lista de palabras clave
    ''' <summary>
    ''' The first keyword's pages use the url passed to the constructor, so keywords(0) is never
    ''' turned into a URL here; the index is moved past 0 before GenerarUrlBusqueda is first called.
    ''' </summary>
    Private keywordIndex As Integer = 0
    Private pais As String ' Prefijo telefónico del país
    Private tipoWeb As String
    ' Regex para buscar números de teléfono con hasta cuatro dígitos de prefijo país
    Friend Shared ReadOnly regexTelefono As New Regex("\+?\d{1,4}[\s-]?\(?\d{2,4}\)?[\s-]?\d{2,4}[\s-]?\d{2,4}")

    Public Sub New(ByVal navegarUrl As String, ByVal paginas As Integer, ByVal palabrasClave As List(Of String), ByVal prefijoPais As String, ByVal sitioWeb As String)
        InitializeComponent()
        Me.url = navegarUrl
        Me.numPaginas = paginas
        Me.keywords = palabrasClave
        Me.pais = prefijoPais
        Me.tipoWeb = sitioWeb
    End Sub

    ''' <summary>
    ''' Returns String.Empty for rejects, otherwise an E.164-style string. Example with prefix "52":
    ''' "(55) 1234-5678" becomes "5512345678" (10 chars) and then "+525512345678".
    ''' </summary>
    Friend Shared Function NormalizarTelefono(phone As String, prefijoPais As String) As String
        ' Limpia el número, eliminando espacios, puntos, guiones y paréntesis
        Dim normalized As String = phone.Replace("(", "").Replace(")", "").
                                      Replace("-", "").Replace(" ", "").Replace(".", "").Trim()

        ' Validar que el número tenga al menos 10 dígitos
        If normalized.Length < 10 OrElse normalized.Length > 13 Then
            ' The 10–13 bound applies before the prefix is added, so an 11-digit local number plus
            ' "+52" becomes 14 characters, and the caller's own length check drops it.
            Return String.Empty ' Descartar números inválidos
        End If

        ' Asegurarse de que el prefijo del país esté en formato E.164
        If Not prefijoPais.StartsWith("+") Then
            prefijoPais = "+" & prefijoPais
        End If

        ' Si el número ya contiene el prefijo, lo devolvemos tal cual
        If normalized.StartsWith(prefijoPais) Then
            ' A match like "+52 55 1234 5678" reaches here as "+525512345678", which already
            ' starts with "+52" and is kept unchanged.
            Return normalized
        End If

        ' Si el número ya tiene un prefijo internacional (+), lo dejamos intacto
        If normalized.StartsWith("+") Then
            ' A number with another country's code is kept as found rather than being rewritten to
            ' the configured prefix.
            Return normalized
        End If

        ' Si no tiene prefijo, lo agregamos con el prefijo del país
        Return prefijoPais & normalized
    End Function

    Private Sub NavegarAPagina(pagina As Integer)
        ' CoreWebView2 is only non-null after EnsureCoreWebView2Async has finished in the Load
        ' handler.
        If WebView2Scraper.CoreWebView2 IsNot Nothing Then
            ' Construir URL dinámica para la página actual
            Dim urlConPaginacion As String = $"{url}&start={(pagina - 1) * 10}" ' Google Search muestra 10 resultados por página
            ' Appends "&start=", so url must already hold a query string. Page 3 gives start=20,
            ' skipping the first 20 results.
            WebView2Scraper.Source = New Uri(urlConPaginacion)
        Else
            MessageBox.Show("El navegador no está listo.")
        End If
    End Sub

    Private Function GenerarUrlBusqueda(pais As String, keyword As String, tipoWeb As String) As String
        ' Asegúrate de que el prefijo del país esté en formato correcto
        If Not pais.StartsWith("+") Then
            pais = "+" & pais
        End If

        ' Codifica la palabra clave para caracteres especiales
        keyword = Uri.EscapeDataString(keyword)

        ' Construye la URL de búsqueda completa
        Return $"https://www.google.com/search?q={Uri.EscapeDataString(pais)}+{keyword}+site:{tipoWeb}"
    End Function

    Friend Shared Sub ExportarResultados(resultados As IEnumerable(Of String))
        Try
            ' Crea un cuadro de diálogo para guardar archivos
            Dim sfd As New SaveFileDialog With {
                .Filter = "Archivo de texto|*.txt",
                .Title = "Guardar resultados"
            }
            ' If the dialog is cancelled, nothing is written and the collected numbers stay only
            ' in memory.
            If sfd.ShowDialog() = DialogResult.OK Then
                ' Escribe los resultados en el archivo seleccionado
                File.WriteAllText(sfd.FileName, String.Join(Environment.NewLine, resultados))
                MessageBox.Show("Resultados exportados correctamente.")
            End If
        Catch ex As Exception
            MessageBox.Show($"Error al exportar los resultados: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Shared with FrmBrowser, which sets up its own WebView2 the same way.
    ''' </summary>
    Friend Shared Async Function IniciarWebView2(webView As WebView2) As Task
        ' Configuración para WebView2 con carpeta libre de permisos
        Dim tempFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "AutoSendPro", "WebView2")
        ' CreateDirectory also creates the missing parent folders in the LocalApplicationData
        ' path.
        If Not Directory.Exists(tempFolder) Then
            Directory.CreateDirectory(tempFolder)
        End If

        ' Inicializa WebView2 con el entorno basado en la carpeta de datos
        Dim env = Await CoreWebView2Environment.CreateAsync(userDataFolder:=tempFolder)
        Await webView.EnsureCoreWebView2Async(env)
    End Function

    Private Async Sub FrmBrowserScraper_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MaximizeBox = False

        Try
            ' The handler is attached only after the browser is ready, and it is attached once, so
            ' each navigation triggers exactly one scrape-and-advance step.
            Await IniciarWebView2(WebView2Scraper)

            ' Configura eventos para navegación
            AddHandler WebView2Scraper.NavigationCompleted, AddressOf OnNavigationCompleted

            ' Navegar a la primera página con la lista de palabras clave
            NavegarAPagina(currentPage)

        Catch ex As Exception
            MessageBox.Show($"Error al inicializar WebView2: {ex.Message}")
        End Try
    End Sub


    ''' <summary>
    ''' Returns the page's HTML; FrmBrowser reads its chat list through it too.
    ''' </summary>
    Friend Shared Async Function ObtenerHtml(webView As WebView2) As Task(Of String)
        ' Script para obtener el contenido completo del DOM
        Dim script As String = "
        (function() {
            return document.documentElement.outerHTML;
        })();
        "

        ' Ejecutar el script
        Dim resultado As String = Await webView.ExecuteScriptAsync(script)

        ' Limpia el resultado JSON de comillas adicionales
        If resultado.StartsWith("""") AndAlso resultado.EndsWith("""") Then
            ' ExecuteScriptAsync returns the HTML as a JSON string literal. Only escaped
            ' quotes are restored here, so other escapes such as \n stay as literal text in
            ' the text searched.
            resultado = resultado.Substring(1, resultado.Length - 2).Replace("\""", """")
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' This runs after every navigation, whether or not it succeeded, so a failed load still
    ''' advances the page counter. Each call ends by starting the next navigation, which keeps the
    ''' loop going.
    ''' </summary>
    Private Async Sub OnNavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs)
        ' Espera a que la página y los scripts dinámicos se carguen
        Await Task.Delay(3000)

        Try
            Dim resultado As String = Await ObtenerHtml(WebView2Scraper)

            ' Verifica si el HTML está disponible
            If String.IsNullOrEmpty(resultado) Then
                MessageBox.Show("No se encontró HTML en la página.")
                Return
            End If

            ' The whole HTML, including scripts and attributes, is searched, so the regex can
            ' match any long digit run in the page source, not only visible phone numbers.
            Dim matches As MatchCollection = regexTelefono.Matches(resultado)

            If matches.Count > 0 Then
                For Each match As Match In matches
                    ' Limpia el número eliminando espacios, paréntesis, guiones, y puntos
                    Dim normalizedPhone As String = NormalizarTelefono(match.Value, pais)

                    ' Solo agrega números de longitud válida
                    If Not String.IsNullOrEmpty(normalizedPhone) AndAlso normalizedPhone.Length >= 10 AndAlso normalizedPhone.Length <= 13 Then
                        resultados.Add(normalizedPhone)
                    End If
                Next
            Else
                ' The message box is modal, so the crawl pauses on a page without matches until
                ' the user dismisses it.
                MessageBox.Show("No se encontraron teléfonos válidos en los datos extraídos.")
            End If
        Catch ex As Exception
            MessageBox.Show($"Error durante la ejecución: {ex.Message}")
        End Try

        ' Incrementa la página para la siguiente búsqueda
        currentPage += 1

        ' Si alcanzas el número de página definido, pasa a la siguiente palabra clave
        If currentPage > numPaginas Then
            ' Once the last page of a keyword is done, the crawl moves on to the next keyword or
            ' finishes.
            keywordIndex += 1
            If keywordIndex < keywords.Count Then
                currentPage = 1 ' Reinicia a la primera página
                url = GenerarUrlBusqueda(pais, keywords(keywordIndex), tipoWeb)
                NavegarAPagina(currentPage)
            Else
                ' The export runs only after the last keyword's last page, so closing the form
                ' earlier loses the results.
                MessageBox.Show("Búsqueda completada.")
                ExportarResultados(resultados)
            End If
        Else
            ' Navega a la siguiente página del resultado actual
            NavegarAPagina(currentPage)
        End If
    End Sub

End Class
