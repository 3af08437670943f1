<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtArquivo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvDados = New System.Windows.Forms.DataGridView()
        Me.btnLerCSV = New System.Windows.Forms.Button()
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.btnConverterCSV = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnArquivo = New System.Windows.Forms.Button()
        Me.btnTableCSV = New System.Windows.Forms.Button()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtArquivo
        '
        Me.txtArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArquivo.Location = New System.Drawing.Point(12, 42)
        Me.txtArquivo.Name = "txtArquivo"
        Me.txtArquivo.Size = New System.Drawing.Size(468, 22)
        Me.txtArquivo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Local e Nome do Arquivo CSV"
        '
        'dgvDados
        '
        Me.dgvDados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDados.Location = New System.Drawing.Point(12, 321)
        Me.dgvDados.Name = "dgvDados"
        Me.dgvDados.Size = New System.Drawing.Size(500, 233)
        Me.dgvDados.TabIndex = 2
        '
        'btnLerCSV
        '
        Me.btnLerCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLerCSV.Location = New System.Drawing.Point(12, 68)
        Me.btnLerCSV.Name = "btnLerCSV"
        Me.btnLerCSV.Size = New System.Drawing.Size(181, 31)
        Me.btnLerCSV.TabIndex = 3
        Me.btnLerCSV.Text = "Ler Arquivo CSV"
        Me.btnLerCSV.UseVisualStyleBackColor = True
        '
        'lstDados
        '
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.Location = New System.Drawing.Point(12, 105)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(500, 173)
        Me.lstDados.TabIndex = 4
        '
        'btnConverterCSV
        '
        Me.btnConverterCSV.Enabled = False
        Me.btnConverterCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConverterCSV.Location = New System.Drawing.Point(15, 284)
        Me.btnConverterCSV.Name = "btnConverterCSV"
        Me.btnConverterCSV.Size = New System.Drawing.Size(181, 31)
        Me.btnConverterCSV.TabIndex = 3
        Me.btnConverterCSV.Text = "Converter para DataTable"
        Me.btnConverterCSV.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Location = New System.Drawing.Point(305, 68)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(207, 31)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnArquivo
        '
        Me.btnArquivo.Location = New System.Drawing.Point(480, 41)
        Me.btnArquivo.Name = "btnArquivo"
        Me.btnArquivo.Size = New System.Drawing.Size(31, 23)
        Me.btnArquivo.TabIndex = 6
        Me.btnArquivo.Text = "..."
        Me.btnArquivo.UseVisualStyleBackColor = True
        '
        'btnTableCSV
        '
        Me.btnTableCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTableCSV.Location = New System.Drawing.Point(305, 284)
        Me.btnTableCSV.Name = "btnTableCSV"
        Me.btnTableCSV.Size = New System.Drawing.Size(206, 31)
        Me.btnTableCSV.TabIndex = 7
        Me.btnTableCSV.Text = "Salvar DataTable como CSV"
        Me.btnTableCSV.UseVisualStyleBackColor = True
        Me.btnTableCSV.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(528, 568)
        Me.Controls.Add(Me.btnTableCSV)
        Me.Controls.Add(Me.btnArquivo)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.lstDados)
        Me.Controls.Add(Me.btnConverterCSV)
        Me.Controls.Add(Me.btnLerCSV)
        Me.Controls.Add(Me.dgvDados)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtArquivo)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Converter CSV para DataTable"
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtArquivo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvDados As System.Windows.Forms.DataGridView
    Friend WithEvents btnLerCSV As System.Windows.Forms.Button
    Friend WithEvents lstDados As System.Windows.Forms.ListBox
    Friend WithEvents btnConverterCSV As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnArquivo As System.Windows.Forms.Button
    Friend WithEvents btnTableCSV As System.Windows.Forms.Button

End Class
