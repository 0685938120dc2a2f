Imports System.Net
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Text

Public Class FrmAfiliado
    Dim tokenUsuario As String = My.Settings.token
    ' Variables y endpoint
    Private ReadOnly apiUrl As String = $"https://api.example:1337/api/licencias?filters[token]="

    ' Generar el enlace de afiliado
    Dim tokenCodificado As String = CodificarTokenBase64Url(tokenUsuario)
    Dim url As String = $"https://ventas.example/afiliado?ref={tokenCodificado}"
    Public Function CodificarTokenBase64Url(token As String) As String

        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(token)).Replace("+", "-").Replace("/", "_").Replace("=", "")
    End Function


    Private Sub ConfigurarLinkAfiliado(tokenCodificado As String)
        Dim url As String = $"https://ventas.example/afiliado?ref={tokenCodificado}"
        LinkAfil.Text = url
        LinkAfil.Links.Clear()
        LinkAfil.Links.Add(0, url.Length, url)
    End Sub

    Private Sub LinkAfil_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAfil.LinkClicked
        Clipboard.SetText(LinkAfil.Text)
        MessageBox.Show("¡Enlace copiado al portapapeles!", "Copiado", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub lblEnlaceDemo_Click(sender As Object, e As EventArgs) Handles lblEnlaceDemo.Click
        Process.Start("https://demo.example/")
    End Sub

    Private Sub ConfigurarGrillaVentas()
        grillaVentas.Columns.Clear()
        grillaVentas.Columns.Add("afiliado_id", "ID Afiliado")
        grillaVentas.Columns.Add("fecha_venta", "Fecha de Venta")
        grillaVentas.Columns.Add("monto", "Monto")
        grillaVentas.Columns.Add("cliente_id", "ID Cliente")
        grillaVentas.Columns.Add("referencia", "Referencia")

        grillaVentas.Columns("monto").DefaultCellStyle.Format = "C2" ' Mostrar formato de moneda
        grillaVentas.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    Private Sub SumarMonto()
        Dim totalMonto As Decimal = 0
        For Each fila As DataGridViewRow In grillaVentas.Rows
            If Not fila.IsNewRow AndAlso fila.Cells("monto").Value IsNot Nothing AndAlso IsNumeric(fila.Cells("monto").Value) Then
                totalMonto += Convert.ToDecimal(fila.Cells("monto").Value)
            End If
        Next

        lblTotalMonto.Text = "Total Monto: " & totalMonto.ToString("C2") ' Mostrar el total con formato de moneda
    End Sub
    Private Async Function VerificarAfiliado() As Task
        Dim apiUrl As String = $"{Me.apiUrl}{Me.tokenUsuario}"

        Using client As New HttpClient()
            Try
                Dim response As HttpResponseMessage = Await client.GetAsync(apiUrl)
                response.EnsureSuccessStatusCode()
                Dim responseData As String = Await response.Content.ReadAsStringAsync()
                Dim json As JObject = JObject.Parse(responseData)

                ' Verificamos que haya datos y si el usuario es un afiliado activo
                If json("data") IsNot Nothing AndAlso json("data").HasValues Then
                    If CBool(json("data")(0)("attributes")("isActive")) Then
                        ' Configuramos el enlace de afiliado
                        ConfigurarLinkAfiliado(tokenCodificado)
                    Else
                        MessageBox.Show("Usted no es un afiliado, por favor consulte con su proveedor para activar tu cuenta de afiliado.")
                        Me.Close()
                    End If
                Else
                    MessageBox.Show("No se encontraron datos para este usuario.")
                End If
            Catch ex As Exception
                MessageBox.Show($"Error al consultar el estado de afiliado: {ex.Message}")
            End Try
        End Using
    End Function

    Private Async Sub FrmAfiliado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Configurar el lblEnlaceDemo para que tenga un efecto de enlace y sea clickeable
        lblEnlaceDemo.Text = "Crear Demo Aqui"
        lblEnlaceDemo.ForeColor = Color.Blue
        lblEnlaceDemo.Font = New Font(lblEnlaceDemo.Font, FontStyle.Underline) ' Subrayado para simular un enlace
        lblEnlaceDemo.Cursor = Cursors.Hand ' Cambiar el cursor al pasar por encima

        ' Verificar si el usuario es afiliado y configurar el enlace de afiliado
        Await VerificarAfiliado()
        If Me.IsDisposed Then Return ' La verificación cerró el formulario

        ' Configurar la grilla y cargar las ventas
        ConfigurarGrillaVentas()
        Await CargarVentasAfiliado(My.Settings.token)
        SumarMonto()
    End Sub
    Private Async Function CargarVentasAfiliado(tokenAfiliado As String) As Task
        Dim apiUrl As String = $"https://api.example:1337/api/venta-afiliados?filters[afiliado_id]={tokenAfiliado}"

        Using client As New HttpClient()
            Try
                ' Realizar la solicitud GET para traer las ventas
                Dim response As HttpResponseMessage = Await client.GetAsync(apiUrl)
                response.EnsureSuccessStatusCode()

                Dim responseData As String = Await response.Content.ReadAsStringAsync()
                Dim json As JObject = JObject.Parse(responseData)
                ' Limpiar la grilla de ventas antes de agregar nuevos datos
                grillaVentas.Rows.Clear()
                ' Verificar que el JSON contenga datos
                If json("data") IsNot Nothing AndAlso json("data").HasValues Then
                    Dim totalMonto As Decimal = 0
                    For Each saleData As JToken In json("data")
                        ' Extraer los datos necesarios desde 'attributes'
                        Dim afiliadoId As String = saleData("attributes")("afiliado_id").ToString()
                        Dim fechaVenta As String = saleData("attributes")("fecha_venta").ToString()
                        Dim monto As Decimal = Convert.ToDecimal(saleData("attributes")("monto").ToString())
                        Dim clienteId As String = saleData("attributes")("cliente_id").ToString()
                        Dim referencia As String = saleData("attributes")("referencia").ToString()

                        ' Agregar una fila a la grilla con los datos obtenidos
                        grillaVentas.Rows.Add(afiliadoId, fechaVenta, monto, clienteId, referencia)

                        ' Sumar al total
                        totalMonto += monto
                    Next
                Else
                    MessageBox.Show("No se encontraron ventas para este afiliado.")
                End If
            Catch ex As Exception
                MessageBox.Show($"Error al cargar las ventas: {ex.Message}")
            End Try
        End Using
    End Function
End Class
