<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMain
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
        Me.BtnWhatsApp = New System.Windows.Forms.Button()
        Me.BtnUltimos = New System.Windows.Forms.Button()
        Me.BtnScraper = New System.Windows.Forms.Button()
        Me.BtnPago = New System.Windows.Forms.Button()
        Me.BtnAfiliado = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnWhatsApp
        '
        Me.BtnWhatsApp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnWhatsApp.Location = New System.Drawing.Point(24, 20)
        Me.BtnWhatsApp.Name = "BtnWhatsApp"
        Me.BtnWhatsApp.Size = New System.Drawing.Size(220, 36)
        Me.BtnWhatsApp.TabIndex = 0
        Me.BtnWhatsApp.Text = "WhatsApp Web"
        Me.BtnWhatsApp.UseVisualStyleBackColor = True
        '
        'BtnUltimos
        '
        Me.BtnUltimos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUltimos.Location = New System.Drawing.Point(24, 62)
        Me.BtnUltimos.Name = "BtnUltimos"
        Me.BtnUltimos.Size = New System.Drawing.Size(220, 36)
        Me.BtnUltimos.TabIndex = 1
        Me.BtnUltimos.Text = "Exportar N Ultimos"
        Me.BtnUltimos.UseVisualStyleBackColor = True
        '
        'BtnScraper
        '
        Me.BtnScraper.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnScraper.Location = New System.Drawing.Point(24, 104)
        Me.BtnScraper.Name = "BtnScraper"
        Me.BtnScraper.Size = New System.Drawing.Size(220, 36)
        Me.BtnScraper.TabIndex = 2
        Me.BtnScraper.Text = "Generador de Leads"
        Me.BtnScraper.UseVisualStyleBackColor = True
        '
        'BtnPago
        '
        Me.BtnPago.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPago.Location = New System.Drawing.Point(24, 146)
        Me.BtnPago.Name = "BtnPago"
        Me.BtnPago.Size = New System.Drawing.Size(220, 36)
        Me.BtnPago.TabIndex = 3
        Me.BtnPago.Text = "Pagar Membresia"
        Me.BtnPago.UseVisualStyleBackColor = True
        '
        'BtnAfiliado
        '
        Me.BtnAfiliado.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAfiliado.Location = New System.Drawing.Point(24, 188)
        Me.BtnAfiliado.Name = "BtnAfiliado"
        Me.BtnAfiliado.Size = New System.Drawing.Size(220, 36)
        Me.BtnAfiliado.TabIndex = 4
        Me.BtnAfiliado.Text = "Area de Afiliados"
        Me.BtnAfiliado.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(268, 246)
        Me.Controls.Add(Me.BtnAfiliado)
        Me.Controls.Add(Me.BtnPago)
        Me.Controls.Add(Me.BtnScraper)
        Me.Controls.Add(Me.BtnUltimos)
        Me.Controls.Add(Me.BtnWhatsApp)
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu Principal"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnWhatsApp As Button
    Friend WithEvents BtnUltimos As Button
    Friend WithEvents BtnScraper As Button
    Friend WithEvents BtnPago As Button
    Friend WithEvents BtnAfiliado As Button
End Class
