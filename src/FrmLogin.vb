Imports System.Management
Imports System.Net
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.IO

''' <summary>
''' Login form that checks a username and token against a remote license record, ties the license to
''' this machine's hardware ID and public IP, saves the credentials in settings, and then opens
''' FrmMain.
''' </summary>
Public Class FrmLogin

    ''' <summary>
    ''' Holds the attributes of one license record from the JSON response; Newtonsoft fills each
    ''' property whose name matches a JSON key. maxDevices is nullable so that a missing value can
    ''' be told apart from zero.
    ''' </summary>
    Public Class Attributes
        Public Property clientEmail As String
        Public Property token As String
        Public Property status As Boolean
        Public Property canAccess As Boolean
        Public Property membresia As String
        Public Property fvenc As String
        Public Property deviceId As String
        Public Property maxDevices As Integer?
        Public Property devices As List(Of String)
        Public Property publicIp As List(Of String)
    End Class

    ''' <summary>
    ''' One entry of the response's data array, pairing the record id used in the update URL with
    ''' its attributes.
    ''' </summary>
    Public Class DataObject
        Public Property id As Integer
        Public Property attributes As Attributes
    End Class

    ''' <summary>
    ''' Top-level response shape; data stays Nothing when the JSON has no data key, which
    ''' BtnLogin_Click checks for.
    ''' </summary>
    Public Class RootObject
        Public Property data As List(Of DataObject)
    End Class

    ''' <summary>
    ''' Fills both boxes from saved settings, so the values from the last successful LogUserIn
    ''' appear again; setting Text here also runs the TextChanged handlers, which strip spaces.
    ''' </summary>
    Private Sub FrmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False


        If My.Settings.usuario <> "" Then
            Me.TxtUser.Text = My.Settings.usuario
        Else
            Me.TxtUser.Text = ""
        End If

        If My.Settings.token <> "" Then
            Me.txtPass.Text = My.Settings.token
        Else
            Me.txtPass.Text = ""
        End If

        LabelVersion.Text = "Versión: " & Application.ProductVersion
    End Sub

    ''' <summary>
    ''' Reads the license that matches user, token and product, then ends in one of three ways: a
    ''' known device logs in, a new device under the limit is registered and logs in, or the app
    ''' exits.
    ''' </summary>
    Private Sub BtnLogin_Click(sender As Object, e As EventArgs) Handles BtnLogin.Click
        ' Obtener el HardwareID actual del dispositivo
        Dim currentHardwareID As String = GetHardwareID()

        ' Validación de entrada
        If String.IsNullOrWhiteSpace(TxtUser.Text) Then
            MsgBox("Usuario Vacio")
            Application.Exit()
        End If

        If String.IsNullOrWhiteSpace(txtPass.Text) Then
            MsgBox("Token Vacio")
            Application.Exit()
        End If

        If Not String.IsNullOrWhiteSpace(TxtUser.Text) AndAlso Not String.IsNullOrWhiteSpace(txtPass.Text) Then
            Dim username As String = TxtUser.Text.Trim()
            Dim token As String = txtPass.Text.Trim()
            ' Sent as the third filter, so a user and token only match a record for this product.
            Dim producto As String = "YOUR_PRODUCT_ID"

            ' Obtener IP pública del usuario actual
            Dim publicIP As String = GetPublicIp()

            ' Construir la URL de la solicitud
            Dim url As String = $"http://strapi.licencias.example:1337/api/licencias/?filters[clientEmail][$eq]={Uri.EscapeDataString(username)}&filters[token][$eq]={Uri.EscapeDataString(token)}&filters[productId][$eq]={Uri.EscapeDataString(producto)}"

            ' Realizar la solicitud y procesar la respuesta
            Dim request As HttpWebRequest = HttpWebRequest.Create(url)
            ' GetResponse raises a WebException on a failed connection or an error status, and
            ' nothing in this method catches it.
            Dim response As HttpWebResponse = request.GetResponse()
            Dim streamReader As StreamReader = New StreamReader(response.GetResponseStream())
            Dim responseString As String = streamReader.ReadToEnd()
            Dim data As RootObject = JsonConvert.DeserializeObject(Of RootObject)(responseString)

            ' Revisar si los datos son nulos o vacíos
            If data.data Is Nothing OrElse data.data.Count = 0 Then
                ' An empty list means no record matched all three filters, for example a wrong
                ' token.
                MsgBox("Hay un error con los datos")
                Me.Close()
                Application.Exit()
                Return
            End If

            ' Only the first matching record is used. Null device or IP lists are replaced with
            ' empty ones so that the Contains, Add and Count calls below work.
            Dim license As Attributes = data.data(0).attributes
            If license.devices Is Nothing Then
                license.devices = New List(Of String)()
            End If

            If license.publicIp Is Nothing Then
                license.publicIp = New List(Of String)()
            End If

            ' Obtener el valor de MaxDevices o usar un valor predeterminado de 2 si es null
            Dim maxDevices As Integer = license.maxDevices.GetValueOrDefault(2) ' Usa un valor predeterminado de 2 si es null

            ' Both flags must be true. If either is false, the device lists are never read or
            ' changed.
            If license.status AndAlso license.canAccess Then
                ' A device is recognised only by an exact match of the combined string from
                ' GetHardwareID. A known device always logs in, and a new IP is added to its
                ' record first.
                If license.devices.Contains(currentHardwareID) Then
                    ' El dispositivo ya está registrado
                    If Not license.publicIp.Contains(publicIP) Then
                        ' Agregar la IP pública si no está ya registrada
                        license.publicIp.Add(publicIP)
                        ' Actualizar la licencia con la nueva IP
                        UpdateLicenseDevices(data.data(0).id, license.devices, license.publicIp)
                    End If

                    LogUserIn(license)
                    Return
                Else
                    ' Verificar si el número de dispositivos actuales es mayor o igual a maxDevices
                    If license.devices.Count >= maxDevices Then
                        ' The limit defaults to 2 when maxDevices is null. With a limit of 2, a
                        ' record that already lists two devices is rejected here; a record with
                        ' one device gets this machine added and ends up with two.
                        MsgBox($"Parece que ya has registrado {maxDevices} dispositivos. No puedes iniciar sesión desde un nuevo dispositivo.")
                        Me.Close()
                        Application.Exit()
                        Return
                    End If

                    ' Agrega el dispositivo actual a la lista
                    license.devices.Add(currentHardwareID)
                    ' The IP is added without checking for duplicates, so publicIp can hold
                    ' repeats and need not stay aligned with devices.
                    license.publicIp.Add(publicIP)

                    ' Actualiza la licencia con el nuevo dispositivo
                    UpdateLicenseDevices(data.data(0).id, license.devices, license.publicIp)

                    LogUserIn(license)
                    Return
                End If

            Else
                MsgBox("La licencia no tiene acceso")
                Me.Close()
                Application.Exit()
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the complete device and IP lists for the record, not only the new entries. The
    ''' response is read and discarded, so success is shown only by the absence of an exception.
    ''' </summary>
    Private Sub UpdateLicenseDevices(licenseId As Integer, devices As List(Of String), publicIP As List(Of String))
        Dim url As String = $"http://strapi.licencias.example:1337/api/licencias/{licenseId}"

        Dim request As HttpWebRequest = HttpWebRequest.Create(url)
        request.Method = "PUT"
        request.ContentType = "application/json"

        ' Preparar el objeto JSON a enviar
        Dim updateData = New With {
            .data = New With {
                .devices = devices,
                .publicIp = publicIP
            }
        }

        ' The anonymous type serializes to {"data":{"devices":[...],"publicIp":[...]}}.
        Dim jsonString As String = JsonConvert.SerializeObject(updateData)

        ' Enviar la solicitud
        Using streamWriter As StreamWriter = New StreamWriter(request.GetRequestStream())
            streamWriter.Write(jsonString)
        End Using

        Dim response As HttpWebResponse = request.GetResponse()
        Dim streamReader As StreamReader = New StreamReader(response.GetResponseStream())
        Dim responseString As String = streamReader.ReadToEnd()
    End Sub

    ''' <summary>
    ''' Stores the text box values as typed, without spaces but not trimmed. The hardware ID and
    ''' public IP are queried again here rather than reused from BtnLogin_Click, so the IP service
    ''' is called a second time.
    ''' </summary>
    Private Sub LogUserIn(licencia As Attributes)
        My.Settings.membresia = licencia.membresia
        My.Settings.fvenc = licencia.fvenc
        My.Settings.usuario = TxtUser.Text
        My.Settings.token = txtPass.Text
        My.Settings.hardwareid = GetHardwareID()
        My.Settings.publicIp = GetPublicIp()
        ' Save writes the user settings to disk so that FrmLogin_Load can prefill them on the next
        ' start.
        My.Settings.Save()
        My.Settings.Reload()

        ' Ocultar el formulario de login
        Me.Hide()

        ' Mostrar el formulario principal
        FrmMain.Show()
        ' FrmMain is the default form instance. The login form is hidden rather than closed, so it
        ' stays loaded while the main form runs.
        FrmMain.Focus()
        FrmMain.Activate()


    End Sub

    ''' <summary>
    ''' Joins the first processor ID, the first disk serial and the machine name with hyphens, so
    ''' "ABC", "123" and "PC1" give "ABC-123-PC1". A change to any of the three produces a new ID,
    ''' which BtnLogin_Click counts as a new device.
    ''' </summary>
    Public Function GetHardwareID() As String
        Dim processorID As String = GetProcessorID()
        Dim diskSerial As String = GetDiskID()
        Dim machineName As String = Environment.MachineName

        Dim HddID As String = $"{processorID}-{diskSerial}-{machineName}"
        Return HddID
    End Function

    ''' <summary>
    ''' Takes only the first Win32_Processor instance returned and gives an empty string if there is
    ''' none.
    ''' </summary>
    Function GetProcessorID() As String
        Dim CPU As String = ""
        Dim mbsProcessor As New ManagementObjectSearcher(
            "SELECT * FROM Win32_Processor")

        For Each info As Management.ManagementObject In mbsProcessor.Get()
            CPU = info("ProcessorId").ToString()
            Exit For
        Next
        Return CPU.Trim()
    End Function

    ''' <summary>
    ''' Uses the first Win32_DiskDrive that WMI returns, so the order of the drives decides which
    ''' serial goes into the hardware ID.
    ''' </summary>
    Function GetDiskID() As String
        Dim HDD As String = ""
        Dim mbsHDD As New ManagementObjectSearcher(
            "SELECT * FROM Win32_DiskDrive")

        For Each info As Management.ManagementObject In mbsHDD.Get()
            HDD = info("SerialNumber").ToString()
            Exit For
        Next
        Return HDD.Trim()
    End Function

    ''' <summary>
    ''' On any failure this returns the fixed text "Unable to determine IP", which is then stored
    ''' and compared like a real address.
    ''' </summary>
    Private Function GetPublicIp() As String
        Try
            Dim request As HttpWebRequest = HttpWebRequest.Create("http://api.ipify.org")
            Dim response As HttpWebResponse = request.GetResponse()
            Using streamReader As StreamReader = New StreamReader(response.GetResponseStream())
                Return streamReader.ReadToEnd().Trim()
            End Using
        Catch ex As Exception
            Return "Unable to determine IP"
        End Try
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        MsgBox("Cerrando la Aplicacion")
        Application.Exit()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim sitioWeb As String = "https://wa.me/+15550100000" ' URL del sitio web al que quieres ir
        ' UseShellExecute makes the system's default handler open the address.
        Process.Start(New ProcessStartInfo(sitioWeb) With {.UseShellExecute = True})
    End Sub

    ''' <summary>
    ''' Replacing Text moves the caret to the start, so it is put back at the end. Because spaces
    ''' are removed here, the Trim in BtnLogin_Click only affects other whitespace such as tabs.
    ''' </summary>
    Private Sub TxtUser_TextChanged(sender As Object, e As EventArgs) Handles TxtUser.TextChanged
        ' Eliminar espacios en blanco
        TxtUser.Text = RemoveWhiteSpace(TxtUser.Text)

        ' Mueve el cursor al final del texto
        TxtUser.SelectionStart = TxtUser.Text.Length
    End Sub

    Private Sub txtPass_TextChanged(sender As Object, e As EventArgs) Handles txtPass.TextChanged
        ' Eliminar espacios en blanco
        txtPass.Text = RemoveWhiteSpace(txtPass.Text)

        ' Mueve el cursor al final del texto
        txtPass.SelectionStart = txtPass.Text.Length
    End Sub

    ''' <summary>
    ''' Removes only the space character; tabs and other whitespace stay.
    ''' </summary>
    Private Function RemoveWhiteSpace(input As String) As String
        ' Eliminar espacios en blanco
        Return input.Replace(" ", "")
    End Function

End Class
