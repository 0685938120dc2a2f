''' <summary>
''' Collects search terms, then builds a Google query from the first term, the chosen country's
''' dialing code and the chosen site, and opens FrmBrowserScraper modally with that URL, the page
''' count, every term, the code and the site. The Load handler fills each combo box and selects its
''' first item. The search handler reads SelectedItem without null checks, so it relies on Load
''' having run first.
''' </summary>
Public Class FrmScraper

    Private Sub FrmScraper_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Configuración inicial del formulario
        Me.MaximizeBox = False


        ' Opciones del combobox de tipo de búsqueda
        cmbScrapeType.Items.AddRange(New String() {"phone"})
        ' Selecting index 0 ensures that SelectedItem is never Nothing when the search handler
        ' calls ToString on it.
        cmbScrapeType.SelectedIndex = 0


        ' Combobox del país para buscar
        cmbPais.Items.AddRange(New String() {
            "México (+52)",
            "Guatemala (+502)",
            "Belice (+501)",
            "El Salvador (+503)",
            "Honduras (+504)",
            "Nicaragua (+505)",
            "Costa Rica (+506)",
            "Panamá (+507)",
            "Venezuela (+58)",
            "Colombia (+57)",
            "Ecuador (+593)",
            "Perú (+51)",
            "Bolivia (+591)",
            "Paraguay (+595)",
            "Chile (+56)",
            "Argentina (+54)",
            "Uruguay (+598)"
        })
        cmbPais.SelectedIndex = 0

        cmbTipoEmail.Items.AddRange(New String() {"gmail.com", "hotmail.com", "yahoo.com", "outlook.com"})
        cmbTipoEmail.SelectedIndex = 0
        cmbTipoWeb.Items.AddRange(New String() {"facebook.com", "tiktok.com", "instagram.com", "youtube.com", "linkedin.com", "snapchat.com", "x.com"})
        cmbTipoWeb.SelectedIndex = 0

    End Sub

    Private Sub btnAgregarKeyword_Click(sender As Object, e As EventArgs) Handles btnAgregarKeyword.Click
        ' Agrega la palabra clave a la lista
        If txtKeyword.Text.Trim() <> "" Then
            ' Only trimmed text is stored, so surrounding spaces never reach the query. Duplicate
            ' terms are accepted.
            lstKeywords.Items.Add(txtKeyword.Text.Trim())
            txtKeyword.Clear()
        Else
            MessageBox.Show("Por favor, ingresa una palabra clave.")
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click

        ' txtNumPaginas is limited to 1 to 25, so its Text is normally a valid count. These checks
        ' catch an empty or half-typed value.
        If lstKeywords.Items.Count = 0 OrElse txtNumPaginas.Text.Trim() = "" Then
            MessageBox.Show("Por favor, agrega al menos una palabra clave y el número de páginas.")
            Return
        End If

        Dim numPaginas As Integer
        If Not Integer.TryParse(txtNumPaginas.Text, numPaginas) OrElse numPaginas <= 0 Then
            MessageBox.Show("Por favor, ingresa un número válido de páginas.")
            Return
        End If

        Dim scrapeType As String = cmbScrapeType.SelectedItem.ToString()
        Dim pais As String = ObtenerPrefijoPais(cmbPais.SelectedItem.ToString())
        Dim tipoWeb As String = cmbTipoWeb.SelectedItem.ToString()

        ' Capturar todas las palabras clave
        Dim palabrasClave As New List(Of String)()

        For Each item As String In lstKeywords.Items
            palabrasClave.Add(item)
        Next

        ' Only the first term goes into the URL. The full list is handed to the browser form.
        Dim keyword As String = palabrasClave(0)

        ' Generar la URL de búsqueda

        Dim urlBusqueda As String = GenerarUrlBusqueda(pais, keyword, tipoWeb)


        ' Instanciar el formulario de scraping y pasarle los datos

        Dim browserForm As New FrmBrowserScraper(urlBusqueda, numPaginas, palabrasClave, pais, tipoWeb)
        browserForm.ShowDialog()

    End Sub
    Private Function ObtenerPrefijoPais(pais As String) As String
        ' For example, "Panamá (+507)" splits at "(" into "Panamá " and "+507)", and then ")" and
        ' "+" are removed, giving "507". An item without "(" would throw.
        Return pais.Split("("c)(1).Replace(")", "").Replace("+", "")
    End Function

    ' Función para generar la URL de búsqueda según los parámetros proporcionados
    Private Function GenerarUrlBusqueda(pais As String, keyword As String, tipoWeb As String) As String
        ' Asegúrate de codificar los parámetros en la URL

        keyword = Uri.EscapeDataString(keyword)
        ' %2B is an escaped plus, so the query starts with "+52", while the literal plus signs
        ' decode as spaces. For example, 52, "dentista cdmx" and facebook.com give
        ' q=%2B52+dentista%20cdmx+site:facebook.com.
        Return $"https://www.google.com/search?q=%2B{pais}+{keyword}+site:{tipoWeb}"

    End Function

End Class
