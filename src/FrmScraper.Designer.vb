<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmScraper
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmScraper))
        Me.txtKeyword = New System.Windows.Forms.TextBox()
        Me.lstKeywords = New System.Windows.Forms.ListBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.btnAgregarKeyword = New System.Windows.Forms.Button()
        Me.cmbScrapeType = New System.Windows.Forms.ComboBox()
        Me.cmbPais = New System.Windows.Forms.ComboBox()
        Me.cmbTipoEmail = New System.Windows.Forms.ComboBox()
        Me.cmbTipoWeb = New System.Windows.Forms.ComboBox()
        Me.txtNumPaginas = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.txtNumPaginas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtKeyword
        '
        Me.txtKeyword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKeyword.Location = New System.Drawing.Point(12, 37)
        Me.txtKeyword.Name = "txtKeyword"
        Me.txtKeyword.Size = New System.Drawing.Size(148, 22)
        Me.txtKeyword.TabIndex = 0
        Me.txtKeyword.Text = "Término de Búsqueda"
        '
        'lstKeywords
        '
        Me.lstKeywords.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstKeywords.FormattingEnabled = True
        Me.lstKeywords.ItemHeight = 16
        Me.lstKeywords.Location = New System.Drawing.Point(12, 79)
        Me.lstKeywords.Name = "lstKeywords"
        Me.lstKeywords.Size = New System.Drawing.Size(209, 84)
        Me.lstKeywords.TabIndex = 2
        '
        'btnBuscar
        '
        Me.btnBuscar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Location = New System.Drawing.Point(12, 183)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(209, 57)
        Me.btnBuscar.TabIndex = 8
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'btnAgregarKeyword
        '
        Me.btnAgregarKeyword.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAgregarKeyword.Location = New System.Drawing.Point(166, 38)
        Me.btnAgregarKeyword.Name = "btnAgregarKeyword"
        Me.btnAgregarKeyword.Size = New System.Drawing.Size(55, 23)
        Me.btnAgregarKeyword.TabIndex = 1
        Me.btnAgregarKeyword.Text = "Add"
        Me.btnAgregarKeyword.UseVisualStyleBackColor = True
        '
        'cmbScrapeType
        '
        Me.cmbScrapeType.Enabled = False
        Me.cmbScrapeType.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbScrapeType.FormattingEnabled = True
        Me.cmbScrapeType.Location = New System.Drawing.Point(249, 185)
        Me.cmbScrapeType.Name = "cmbScrapeType"
        Me.cmbScrapeType.Size = New System.Drawing.Size(121, 24)
        Me.cmbScrapeType.TabIndex = 4
        '
        'cmbPais
        '
        Me.cmbPais.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPais.FormattingEnabled = True
        Me.cmbPais.Location = New System.Drawing.Point(249, 151)
        Me.cmbPais.Name = "cmbPais"
        Me.cmbPais.Size = New System.Drawing.Size(121, 24)
        Me.cmbPais.TabIndex = 5
        '
        'cmbTipoEmail
        '
        Me.cmbTipoEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoEmail.FormattingEnabled = True
        Me.cmbTipoEmail.Location = New System.Drawing.Point(16, 288)
        Me.cmbTipoEmail.Name = "cmbTipoEmail"
        Me.cmbTipoEmail.Size = New System.Drawing.Size(121, 24)
        Me.cmbTipoEmail.TabIndex = 7
        Me.cmbTipoEmail.Visible = False
        '
        'cmbTipoWeb
        '
        Me.cmbTipoWeb.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoWeb.FormattingEnabled = True
        Me.cmbTipoWeb.Location = New System.Drawing.Point(249, 95)
        Me.cmbTipoWeb.Name = "cmbTipoWeb"
        Me.cmbTipoWeb.Size = New System.Drawing.Size(121, 24)
        Me.cmbTipoWeb.TabIndex = 6
        '
        'txtNumPaginas
        '
        Me.txtNumPaginas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumPaginas.Location = New System.Drawing.Point(249, 40)
        Me.txtNumPaginas.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.txtNumPaginas.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtNumPaginas.Name = "txtNumPaginas"
        Me.txtNumPaginas.Size = New System.Drawing.Size(121, 22)
        Me.txtNumPaginas.TabIndex = 3
        Me.txtNumPaginas.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(249, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Red Social"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(250, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Pais"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(13, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Término de Búsqueda"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(249, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Resultados"
        '
        'FrmScraper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(399, 272)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNumPaginas)
        Me.Controls.Add(Me.cmbTipoWeb)
        Me.Controls.Add(Me.cmbTipoEmail)
        Me.Controls.Add(Me.cmbPais)
        Me.Controls.Add(Me.cmbScrapeType)
        Me.Controls.Add(Me.btnAgregarKeyword)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.lstKeywords)
        Me.Controls.Add(Me.txtKeyword)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmScraper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generador de Leads"
        CType(Me.txtNumPaginas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtKeyword As TextBox
    Friend WithEvents lstKeywords As ListBox
    Friend WithEvents btnBuscar As Button
    Friend WithEvents btnAgregarKeyword As Button
    Friend WithEvents cmbScrapeType As ComboBox
    Friend WithEvents cmbPais As ComboBox
    Friend WithEvents cmbTipoEmail As ComboBox
    Friend WithEvents cmbTipoWeb As ComboBox
    Friend WithEvents txtNumPaginas As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
