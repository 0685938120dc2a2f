Imports System.Threading
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Shows the licence data stored in My.Settings and lets the user pick a plan and a currency. The
''' button click first logs in to the gateway to get a bearer token, then posts the plan to create a
''' payment link, then shows that link in linkLabelPago. Clicking the link opens the browser and
''' closes the form.
''' </summary>
Public Class FrmPago

    ' Variables para almacenar los valores de configuración
    Private ReadOnly membresia As String = My.Settings.membresia
    ''' <summary>
    ''' These fields are read from My.Settings once, when the form is built, so later changes to the
    ''' settings are not reflected in them.
    ''' </summary>
    Private ReadOnly fvenc As String = My.Settings.fvenc
    Private ReadOnly usuario As String = My.Settings.usuario
    Private ReadOnly token As String = My.Settings.token

    ''' <summary>
    ''' Runs once when the form loads, before the user can click anything. It first clears the
    ''' designer placeholder texts ("Label10", "...") so that nothing shows until a link exists.
    ''' </summary>
    Private Sub FrmPago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label10.Text = ""
        linkLabelPago.Text = ""
        ConfigurarFormulario()
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Step = 1
        ' The designer leaves the bar in Marquee, which ignores Value. Switching to Blocks lets
        ' the stepped fill in BtnEpayco_Click show on screen.
        ProgressBar1.Style = ProgressBarStyle.Blocks
    End Sub

    ' Método para configurar el formulario con valores iniciales
    Private Sub ConfigurarFormulario()
        ' Se deshabilita el botón de maximizar
        Me.MaximizeBox = False
        ' Se limpia el ComboBox antes de llenarlo
        cmbMembresia.Items.Clear()
        ' Se llena el ComboBox de membresías dependiendo del RadioButton seleccionado
        If rbUSD.Checked Then
            ' The designer starts with rbUSD checked, so on load the USD list is the one filled
            ' and its first plan is selected.
            LlenarMembresiasUSD()
        ElseIf rbCOP.Checked Then
            LlenarMembresiasCOP()
        End If
        ' Se establecen los valores de los TextBox
        TextBox1.Text = usuario
        ' Reads My.Settings.token directly instead of the token field. Both hold the value the
        ' field copied at construction unless the setting changes in between.
        TextBox2.Text = My.Settings.token
        TextBox3.Text = membresia
        TextBox4.Text = fvenc
    End Sub

    ' Método para llenar el ComboBox con membresías en USD
    Private Sub LlenarMembresiasUSD()
        ' Se Limpia el ComboBox antes de llenarlo
        cmbMembresia.Items.Clear()
        ' Se llena el ComboBox de membresías en USD
        cmbMembresia.Items.AddRange(New Object() {"$45.00 Dólares, Mensual ", "$105.00 Dólares, Trimestral", "$135.00 Dólares, Semestral", "$183.00 Dólares, Anual"})
        ' Se selecciona la primera membresía por defecto
        cmbMembresia.SelectedIndex = 0
    End Sub

    ' Método para llenar el ComboBox con membresías en COP
    Private Sub LlenarMembresiasCOP()
        ' Se limpia el ComboBox antes de llenarlo
        cmbMembresia.Items.Clear()
        ' Se llena el ComboBox de membresías en COP
        cmbMembresia.Items.AddRange(New Object() {"182.000 P.Col, Mensual", "422.000 P.Col, Trimestral", "543.000 P.Col, Semestral", "736.000 P.Col, Anual"})
        ' Se selecciona la primera membresía por defecto
        cmbMembresia.SelectedIndex = 0
    End Sub

    ' Evento para el cambio de selección en el RadioButton "USD"
    Private Sub rbUSD_CheckedChanged(sender As Object, e As EventArgs) Handles rbUSD.CheckedChanged
        ' CheckedChanged fires on the button being unchecked as well as on the one being checked.
        ' The Checked test makes only the newly selected currency refill the list.
        If rbUSD.Checked Then
            LlenarMembresiasUSD()
        End If
    End Sub

    ' Evento para el cambio de selección en el RadioButton "COP"
    Private Sub rbCOP_CheckedChanged(sender As Object, e As EventArgs) Handles rbCOP.CheckedChanged
        ' Same guard as for USD, so a switch to COP refills the list exactly once, with the peso
        ' plans.
        If rbCOP.Checked Then
            LlenarMembresiasCOP()
        End If
    End Sub

    ' Método para mostrar u ocultar el indicador de carga
    Private Sub MostrarIndicadorDeCarga(mostrar As Boolean)
        ' Se configura el ProgressBar para mostrar la animación de carga
        ProgressBar1.Style = If(mostrar, ProgressBarStyle.Marquee, ProgressBarStyle.Blocks)
        ' Se muestra u oculta el ProgressBar dependiendo del parámetro 'mostrar'
        ProgressBar1.Visible = mostrar
        ' Se pone mensaje si se muestra el indicador de carga
        lblMensaje.Text = If(mostrar, "Por favor espere...", String.Empty)
        ' Se muestra u oculta el mensaje de carga dependiendo del parámetro 'mostrar'
        lblMensaje.Visible = mostrar
    End Sub

    ' Método para mostrar el enlace de pago
    Private Sub MostrarEnlaceDePago(linkDePagoJson As String)
        ' An empty string reaches here when either gateway call failed, because both return
        ' String.Empty after showing their own error.
        If Not String.IsNullOrEmpty(linkDePagoJson) Then
            Try
                ' Se intenta interpretar el enlace de pago completo como JSON para obtener el enlace
                Dim jsonLink As Object = JsonConvert.DeserializeObject(linkDePagoJson)
                ' The input is the JSON text of the response's "data" object, parsed late-bound
                ' into a JObject. If "routeLink" is absent the indexer gives Nothing, ToString
                ' throws, and the Catch below reports it.
                Dim linkDePago As String = jsonLink("routeLink").ToString()

                ' Se verifica si el enlace de pago se obtuvo correctamente
                If Not String.IsNullOrEmpty(linkDePago) Then
                    ' A "routeLink" that is present but JSON null or "" turns into an empty
                    ' string, which falls through to the extraction error below.
                    linkLabelPago.Text = linkDePago
                    linkLabelPago.Links.Clear()
                    ' Makes the whole label text one link and stores the URL as LinkData, which
                    ' linkLabelPago_LinkClicked reads back when the user clicks.
                    linkLabelPago.Links.Add(0, linkLabelPago.Text.Length, linkDePago)
                    linkLabelPago.Visible = True
                    Label10.Text = "Click en el Enlace de abajo para ir al Portal de pagos"
                    ' Se agrega el evento LinkClicked solo después de asignar el enlace de pago
                    RemoveHandler linkLabelPago.LinkClicked, AddressOf linkLabelPago_LinkClicked
                    ' The handler is already wired by the Handles clause. Removing it before
                    ' adding it keeps repeated link creation from stacking extra subscriptions
                    ' beyond one added handler.
                    AddHandler linkLabelPago.LinkClicked, AddressOf linkLabelPago_LinkClicked

                Else
                    MessageBox.Show("Error: El enlace de pago no se pudo extraer del JSON.")
                End If
            Catch ex As Exception
                MessageBox.Show("Error: Ocurrió un problema al procesar el enlace de pago. " & ex.Message)
            End Try
        Else
            ' Se muestra un mensaje de error si el enlace de pago no se generó correctamente
            MessageBox.Show("Error: El enlace de pago no se generó correctamente.")
        End If
    End Sub

    ' Se maneja el evento de clic en el enlace de pago
    Private Sub linkLabelPago_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkLabelPago.LinkClicked
        ' Se abre el enlace de pago en una nueva ventana del navegador
        Try
            ' LinkData is the URL stored when the link was added in MostrarEnlaceDePago.
            Dim link As String = e.Link.LinkData.ToString()
            ' UseShellExecute makes Windows open the URL with the default browser rather than
            ' treating it as an executable.
            Process.Start(New ProcessStartInfo(link) With {.UseShellExecute = True})
        Catch ex As Exception
            ' Se Muestra un mensaje de error si no se puede abrir el enlace
            MessageBox.Show("Error: No se pudo abrir el enlace en el navegador. " & ex.Message)
        End Try
        ' The form closes whether or not the browser opened, once the error message (if any) is
        ' dismissed.
        Me.Close()
    End Sub

    ' Función para convertir texto a Base64
    Public Function ConvertirABase64(ByVal texto As String) As String
        ' The text is encoded as UTF-8 and the bytes are turned into Base64. For example, "abc"
        ' gives the bytes 61 62 63, which become "YWJj". A Nothing argument makes GetBytes throw
        ' ArgumentNullException.
        Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(texto)
        ConvertirABase64 = Convert.ToBase64String(bytes)
    End Function

    ' Evento del botón BtnEpayco
    Private Async Sub BtnEpayco_Click(sender As Object, e As EventArgs) Handles BtnEpayco.Click
        ' Disabling the button keeps a second click from starting another login and link request
        ' while this one is pending.
        BtnEpayco.Enabled = False
        linkLabelPago.Text = ""
        ' The loop steps Value through 0 to Maximum (101 values) with a 50 ms pause each, about 5
        ' seconds. It runs on the UI thread before the first Await.
        For i As Integer = 0 To ProgressBar1.Maximum
            ProgressBar1.Value = i
            Thread.Sleep(50)
        Next
        ' Marquee mode animates without Value, covering the two network calls whose duration is
        ' unknown.
        MostrarIndicadorDeCarga(True)
        Try
            ' Llamar al método para obtener el token
            Dim token As String = Await ObtenerTokenDeEpayco()

            ' Llamar al método para crear el enlace de pago con el token obtenido
            Dim linkDePago As String = Await CrearEnlaceDePago(token)
            ' The indicator is hidden before MostrarEnlaceDePago runs, because that method may
            ' block on a MessageBox.
            MostrarIndicadorDeCarga(False)
            ' Mostrar el enlace de pago generado
            MostrarEnlaceDePago(linkDePago)
        Catch ex As Exception
            ' Manejar cualquier error que ocurra durante el proceso
            MostrarIndicadorDeCarga(False)
            MessageBox.Show("Error al procesar el pago: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Logs in to the gateway with Basic credentials plus key headers and returns the "token" field
    ''' of the JSON reply. On any failure it shows its own message and returns String.Empty, so the
    ''' caller still goes on to CrearEnlaceDePago.
    ''' </summary>
    Private Async Function ObtenerTokenDeEpayco() As Task(Of String)
        Dim apiUrl As String = "https://apify.epayco.co/login/mail"
        Dim tokenObtenido As String = String.Empty

        Try
            ' A new HttpClient is created for each call and disposed at the end of the Using
            ' block.
            Using client As New HttpClient()
                ' Basic authentication sends "user:password" as UTF-8 bytes encoded in Base64.
                Dim base64Auth As String = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes("YOUR_EPAYCO_USER:YOUR_EPAYCO_PASSWORD"))
                Using request As New HttpRequestMessage(HttpMethod.Post, apiUrl)

                    request.Headers.Authorization = New Headers.AuthenticationHeaderValue("Basic", base64Auth)
                    ' public_key and EntityClientId are custom headers that the login endpoint
                    ' reads alongside the Basic credentials.
                    request.Headers.Add("public_key", "YOUR_EPAYCO_PUBLIC_KEY")
                    request.Headers.Add("EntityClientId", "YOUR_ENTITY_CLIENT_ID")
                    request.Headers.Add("User-Agent", "AutoSendProApp/1.0")
                    request.Headers.Add("Accept", "application/json")
                    request.Headers.Add("Accept-Encoding", "gzip, deflate")
                    request.Headers.Add("Connection", "keep-alive")
                    ' The POST carries an empty JSON object as its body, since the credentials
                    ' travel in the headers.
                    request.Content = New StringContent("{}", System.Text.Encoding.UTF8, "application/json")

                    Dim response As HttpResponseMessage = Await client.SendAsync(request)

                    If response.IsSuccessStatusCode Then
                        Dim responseContent As String = Await response.Content.ReadAsStringAsync()
                        Dim jsonObject As JObject = JObject.Parse(responseContent)
                        ' A success status without a "token" key is treated as a failure, and the
                        ' raw reply is put in the message for diagnosis.
                        If jsonObject.ContainsKey("token") Then
                            tokenObtenido = jsonObject("token").ToString()
                        Else
                            Throw New Exception("Token no encontrado en la respuesta JSON. Respuesta: " & responseContent)
                        End If
                    Else
                        ' A non-success status is thrown here and caught by the Catch of this same
                        ' method, so it never reaches BtnEpayco_Click.
                        Throw New Exception("Error al autenticar: " & response.ReasonPhrase)
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al obtener el token: " & ex.Message)
        End Try

        ' Holds the token only if every step succeeded, otherwise String.Empty.
        Return tokenObtenido
    End Function

    ' Método para crear el enlace de pago
    Private Async Function CrearEnlaceDePago(token As String) As Task(Of String)
        ' URL de la API para crear el enlace de pago
        Dim apiUrl As String = "https://apify.epayco.co/collection/link/create"
        ' Stays empty unless the reply contains "data", so the caller's check for an empty string
        ' catches every failure path.
        Dim linkDePago As String = String.Empty

        Try
            Using client As New HttpClient()
                ' The bearer token comes from ObtenerTokenDeEpayco and is set as a default header,
                ' so it goes on the PostAsync below.
                client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Bearer", token)
                client.DefaultRequestHeaders.Add("Accept", "application/json")

                ' Datos que se envían en la solicitud POST
                Dim cantidad As Integer = 1 ' Cantidad de productos
                ' onePayment and quantity 1 describe one single-use charge for one plan.
                Dim onePayment As Boolean = True
                Dim precio As String
                Dim nombreMembresia As String

                ' Obtener el precio basado en la selección del ComboBox
                If cmbMembresia.SelectedItem IsNot Nothing Then
                    ' Trim is needed because the USD monthly item ends with a space. "$45.00
                    ' Dólares, Mensual " becomes "$45.00 Dólares, Mensual" and only then matches
                    ' the first Case.
                    Dim selectedMembresia As String = cmbMembresia.SelectedItem.ToString().Trim()
                    ' Determinar el precio basado en el texto de la selección y la moneda seleccionada
                    If rbUSD.Checked Then
                        ' The Case texts must match the items added in LlenarMembresiasUSD and
                        ' LlenarMembresiasCOP exactly, after trimming. Renaming an item without
                        ' updating its Case sends it to Case Else.
                        Select Case selectedMembresia
                            Case "$45.00 Dólares, Mensual"
                                precio = "45.00"
                                nombreMembresia = "Mensual"
                            Case "$105.00 Dólares, Trimestral"
                                precio = "105.00"
                                nombreMembresia = "Trimestral"
                            Case "$135.00 Dólares, Semestral"
                                precio = "135.00"
                                nombreMembresia = "Semestral"
                            Case "$183.00 Dólares, Anual"
                                precio = "183.00"
                                nombreMembresia = "Anual"
                            Case Else
                                MessageBox.Show("La membresia seleccionada no es válida.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ' After the message the method does not stop. The request is still
                                ' built, with amount "0" and the title "No Definido".
                                precio = "0"
                                nombreMembresia = "No Definido"
                        End Select
                    ElseIf rbCOP.Checked Then
                        Select Case selectedMembresia
                            Case "182.000 P.Col, Mensual"
                                ' The COP display uses a dot as a thousands separator. The amount
                                ' drops it, so "182.000 P.Col" is sent as "182000".
                                precio = "182000"
                                nombreMembresia = "Mensual"
                            Case "422.000 P.Col, Trimestral"
                                precio = "422000"
                                nombreMembresia = "Trimestral"
                            Case "543.000 P.Col, Semestral"
                                precio = "543000"
                                nombreMembresia = "Semestral"
                            Case "736.000 P.Col, Anual"
                                precio = "736000"
                                nombreMembresia = "Anual"
                            Case Else
                                MessageBox.Show("La membresía seleccionada no es válida.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                precio = "0"
                                nombreMembresia = "No Definido"
                        End Select
                    End If
                Else
                    ' Same fallback as an unmatched plan: a warning is shown, then amount "0" is
                    ' posted.
                    MessageBox.Show("Por favor, seleccione una membresía.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    precio = "0"
                    nombreMembresia = "No Definido"
                End If

                ' Determinar la moneda basada en la selección del RadioButton
                Dim moneda As String = If(rbCOP.Checked, "COP", "USD")

                ' description carries the stored licence token in Base64, while x_extra1 below
                ' carries the same token as plain text.
                Dim descripcion As String = ConvertirABase64(My.Settings.token)
                ' Example: a Trimestral selection gives the fixed prefix followed by "Trimestral".
                Dim titulo As String = $"AutoSend Pro {nombreMembresia}"
                Dim tipoVenta As String = "1"
                Dim iva As String = "0"
                ' The gateway receives the stored user name as the buyer's email.
                Dim correoElectronico As String = My.Settings.usuario

                ' Crear el contenido JSON
                Dim json As String = JsonConvert.SerializeObject(New Dictionary(Of String, Object) From {
                    {"quantity", cantidad},
                    {"onePayment", onePayment},
                    {"amount", precio},
                    {"currency", moneda},
                    {"id", 0},
                    {"base", "0"},
                    {"description", descripcion},
                    {"title", titulo},
                    {"typeSell", tipoVenta},
                    {"tax", iva},
                    {"email", correoElectronico},
                    {"x_extra1", My.Settings.token}
                })
                ' The body is the dictionary serialized as a JSON object, with amount, base and
                ' tax sent as strings.
                Dim content As New StringContent(json, System.Text.Encoding.UTF8, "application/json")

                ' Realizar la solicitud POST para crear el enlace de pago
                Dim response As HttpResponseMessage = Await client.PostAsync(apiUrl, content)

                ' A non-success status is thrown below and caught in this method. It shows one
                ' message, then MostrarEnlaceDePago shows a second one for the empty result.
                If response.IsSuccessStatusCode Then
                    ' Leer y procesar la respuesta JSON
                    Dim responseContent As String = Await response.Content.ReadAsStringAsync()
                    Dim jsonResponse As JObject = JObject.Parse(responseContent)

                    If jsonResponse.ContainsKey("data") Then
                        ' The whole "data" object is passed on as JSON text, not just the URL.
                        ' MostrarEnlaceDePago extracts "routeLink" from it.
                        linkDePago = jsonResponse("data").ToString()
                    Else
                        Throw New Exception("Enlace de pago no encontrado en la respuesta JSON. Respuesta: " & responseContent)
                    End If
                Else
                    ' ReasonPhrase gives only the HTTP status text; the response body is not
                    ' included in this message.
                    Throw New Exception("Error al crear el enlace de pago: " & response.ReasonPhrase)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al crear el enlace de pago: " & ex.Message)
        End Try

        ' The return is either the "data" JSON text or String.Empty, and MostrarEnlaceDePago
        ' handles both cases.
        Return linkDePago
    End Function

End Class
