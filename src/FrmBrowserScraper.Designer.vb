<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmBrowserScraper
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBrowserScraper))
        Me.WebView2Scraper = New Microsoft.Web.WebView2.WinForms.WebView2()
        CType(Me.WebView2Scraper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebView2Scraper
        '
        Me.WebView2Scraper.AllowExternalDrop = True
        Me.WebView2Scraper.CreationProperties = Nothing
        Me.WebView2Scraper.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView2Scraper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebView2Scraper.Location = New System.Drawing.Point(0, 0)
        Me.WebView2Scraper.Name = "WebView2Scraper"
        Me.WebView2Scraper.Size = New System.Drawing.Size(915, 931)
        Me.WebView2Scraper.TabIndex = 0
        Me.WebView2Scraper.ZoomFactor = 1.0R
        '
        'FrmBrowserScraper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 931)
        Me.Controls.Add(Me.WebView2Scraper)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBrowserScraper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buscador de Clientes"
        CType(Me.WebView2Scraper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebView2Scraper As Microsoft.Web.WebView2.WinForms.WebView2
End Class
