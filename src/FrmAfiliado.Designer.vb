<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAfiliado
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAfiliado))
        Me.LinkAfil = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grillaVentas = New System.Windows.Forms.DataGridView()
        Me.lblTotalMonto = New System.Windows.Forms.Label()
        Me.lblEnlaceDemo = New System.Windows.Forms.Label()
        CType(Me.grillaVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LinkAfil
        '
        Me.LinkAfil.AutoSize = True
        Me.LinkAfil.Location = New System.Drawing.Point(172, 13)
        Me.LinkAfil.Name = "LinkAfil"
        Me.LinkAfil.Size = New System.Drawing.Size(59, 13)
        Me.LinkAfil.TabIndex = 0
        Me.LinkAfil.TabStop = True
        Me.LinkAfil.Text = "LinkLabel1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 19)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enlace de Afiliado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 19)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Ventas"
        '
        'grillaVentas
        '
        Me.grillaVentas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grillaVentas.Location = New System.Drawing.Point(12, 90)
        Me.grillaVentas.Name = "grillaVentas"
        Me.grillaVentas.Size = New System.Drawing.Size(776, 411)
        Me.grillaVentas.TabIndex = 3
        '
        'lblTotalMonto
        '
        Me.lblTotalMonto.AutoSize = True
        Me.lblTotalMonto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalMonto.Location = New System.Drawing.Point(609, 13)
        Me.lblTotalMonto.Name = "lblTotalMonto"
        Me.lblTotalMonto.Size = New System.Drawing.Size(60, 19)
        Me.lblTotalMonto.TabIndex = 4
        Me.lblTotalMonto.Text = "Label3"
        '
        'lblEnlaceDemo
        '
        Me.lblEnlaceDemo.AutoSize = True
        Me.lblEnlaceDemo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnlaceDemo.Location = New System.Drawing.Point(13, 39)
        Me.lblEnlaceDemo.Name = "lblEnlaceDemo"
        Me.lblEnlaceDemo.Size = New System.Drawing.Size(56, 18)
        Me.lblEnlaceDemo.TabIndex = 5
        Me.lblEnlaceDemo.Text = "Label3"
        '
        'FrmAfiliado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGreen
        Me.ClientSize = New System.Drawing.Size(800, 513)
        Me.Controls.Add(Me.lblEnlaceDemo)
        Me.Controls.Add(Me.lblTotalMonto)
        Me.Controls.Add(Me.grillaVentas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkAfil)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "FrmAfiliado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Area de Afiliados"
        CType(Me.grillaVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents LinkAfil As LinkLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents grillaVentas As DataGridView
    Friend WithEvents lblTotalMonto As Label
    Friend WithEvents lblEnlaceDemo As Label
End Class
