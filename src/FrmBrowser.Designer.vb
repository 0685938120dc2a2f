<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmBrowser
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.WebView2WhatsApp = New Microsoft.Web.WebView2.WinForms.WebView2()
        CType(Me.WebView2WhatsApp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebView2WhatsApp
        '
        Me.WebView2WhatsApp.AllowExternalDrop = True
        Me.WebView2WhatsApp.CreationProperties = Nothing
        Me.WebView2WhatsApp.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView2WhatsApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebView2WhatsApp.Location = New System.Drawing.Point(0, 0)
        Me.WebView2WhatsApp.Name = "WebView2WhatsApp"
        Me.WebView2WhatsApp.Size = New System.Drawing.Size(915, 700)
        Me.WebView2WhatsApp.TabIndex = 0
        Me.WebView2WhatsApp.ZoomFactor = 1.0R
        '
        'FrmBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 700)
        Me.Controls.Add(Me.WebView2WhatsApp)
        Me.Name = "FrmBrowser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WhatsApp Web"
        CType(Me.WebView2WhatsApp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebView2WhatsApp As Microsoft.Web.WebView2.WinForms.WebView2
End Class
