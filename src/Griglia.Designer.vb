<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Griglia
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
        Dim BackColorGrigliaInterna As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ControllaLaRicercaMancanteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NomeTabellaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdTabellaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RicercaDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.CampoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LungoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContatoreDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PrimaryKeyDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.IndexDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Visualizza = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        BackColorGrigliaInterna.BackColor = System.Drawing.Color.White
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = BackColorGrigliaInterna
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle5
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NomeTabellaDataGridViewTextBoxColumn, Me.IdDataGridViewTextBoxColumn, Me.IdTabellaDataGridViewTextBoxColumn, Me.RicercaDataGridViewCheckBoxColumn, Me.CampoDataGridViewTextBoxColumn, Me.TipoDataGridViewTextBoxColumn, Me.LungoDataGridViewTextBoxColumn, Me.ContatoreDataGridViewCheckBoxColumn, Me.PrimaryKeyDataGridViewCheckBoxColumn, Me.IndexDataGridViewCheckBoxColumn, Me.Visualizza})
        dataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle6.ForeColor = System.Drawing.Color.MediumBlue
        dataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = dataGridViewCellStyle6
        Me.DataGridView1.GridColor = System.Drawing.Color.RoyalBlue
        Me.DataGridView1.Location = New System.Drawing.Point(28, 69)
        Me.DataGridView1.Name = "DataGridView1"
        dataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.LemonChiffon
        dataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = dataGridViewCellStyle7
        Me.DataGridView1.Size = New System.Drawing.Size(1116, 607)
        Me.DataGridView1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(399, 692)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(247, 33)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Salva Modifiche "
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Blue
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(336, 10)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(464, 28)
        Me.ComboBox1.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(829, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(183, 28)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Ripristina Recordset"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(818, 709)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 16)
        Me.Label1.TabIndex = 4
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControllaLaRicercaMancanteToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1188, 27)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ControllaLaRicercaMancanteToolStripMenuItem
        '
        Me.ControllaLaRicercaMancanteToolStripMenuItem.Name = "ControllaLaRicercaMancanteToolStripMenuItem"
        Me.ControllaLaRicercaMancanteToolStripMenuItem.Size = New System.Drawing.Size(237, 23)
        Me.ControllaLaRicercaMancanteToolStripMenuItem.Text = "Controlla la Ricerca Mancante"
        '
        'NomeTabellaDataGridViewTextBoxColumn
        '
        Me.NomeTabellaDataGridViewTextBoxColumn.DataPropertyName = "NomeTabella"
        Me.NomeTabellaDataGridViewTextBoxColumn.HeaderText = "NomeTabella"
        Me.NomeTabellaDataGridViewTextBoxColumn.Name = "NomeTabellaDataGridViewTextBoxColumn"
        Me.NomeTabellaDataGridViewTextBoxColumn.Width = 150
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "Id"
        Me.IdDataGridViewTextBoxColumn.HeaderText = "Id"
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        Me.IdDataGridViewTextBoxColumn.Width = 5
        '
        'IdTabellaDataGridViewTextBoxColumn
        '
        Me.IdTabellaDataGridViewTextBoxColumn.DataPropertyName = "IdTabella"
        Me.IdTabellaDataGridViewTextBoxColumn.HeaderText = "IdTabella"
        Me.IdTabellaDataGridViewTextBoxColumn.Name = "IdTabellaDataGridViewTextBoxColumn"
        Me.IdTabellaDataGridViewTextBoxColumn.Width = 5
        '
        'RicercaDataGridViewCheckBoxColumn
        '
        Me.RicercaDataGridViewCheckBoxColumn.DataPropertyName = "Ricerca"
        Me.RicercaDataGridViewCheckBoxColumn.HeaderText = "Ricerca"
        Me.RicercaDataGridViewCheckBoxColumn.Name = "RicercaDataGridViewCheckBoxColumn"
        Me.RicercaDataGridViewCheckBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'CampoDataGridViewTextBoxColumn
        '
        Me.CampoDataGridViewTextBoxColumn.DataPropertyName = "Campo"
        Me.CampoDataGridViewTextBoxColumn.HeaderText = "Campo"
        Me.CampoDataGridViewTextBoxColumn.Name = "CampoDataGridViewTextBoxColumn"
        Me.CampoDataGridViewTextBoxColumn.Width = 250
        '
        'TipoDataGridViewTextBoxColumn
        '
        Me.TipoDataGridViewTextBoxColumn.DataPropertyName = "Tipo"
        Me.TipoDataGridViewTextBoxColumn.HeaderText = "Tipo"
        Me.TipoDataGridViewTextBoxColumn.Name = "TipoDataGridViewTextBoxColumn"
        Me.TipoDataGridViewTextBoxColumn.Width = 80
        '
        'LungoDataGridViewTextBoxColumn
        '
        Me.LungoDataGridViewTextBoxColumn.DataPropertyName = "lungo"
        Me.LungoDataGridViewTextBoxColumn.HeaderText = "lungo"
        Me.LungoDataGridViewTextBoxColumn.Name = "LungoDataGridViewTextBoxColumn"
        Me.LungoDataGridViewTextBoxColumn.Width = 80
        '
        'ContatoreDataGridViewCheckBoxColumn
        '
        Me.ContatoreDataGridViewCheckBoxColumn.DataPropertyName = "Contatore"
        Me.ContatoreDataGridViewCheckBoxColumn.HeaderText = "Contatore"
        Me.ContatoreDataGridViewCheckBoxColumn.Name = "ContatoreDataGridViewCheckBoxColumn"
        Me.ContatoreDataGridViewCheckBoxColumn.ReadOnly = True
        Me.ContatoreDataGridViewCheckBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ContatoreDataGridViewCheckBoxColumn.Width = 90
        '
        'PrimaryKeyDataGridViewCheckBoxColumn
        '
        Me.PrimaryKeyDataGridViewCheckBoxColumn.DataPropertyName = "PrimaryKey"
        Me.PrimaryKeyDataGridViewCheckBoxColumn.HeaderText = "PrimaryKey"
        Me.PrimaryKeyDataGridViewCheckBoxColumn.Name = "PrimaryKeyDataGridViewCheckBoxColumn"
        Me.PrimaryKeyDataGridViewCheckBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'IndexDataGridViewCheckBoxColumn
        '
        Me.IndexDataGridViewCheckBoxColumn.DataPropertyName = "Index"
        Me.IndexDataGridViewCheckBoxColumn.HeaderText = "Index"
        Me.IndexDataGridViewCheckBoxColumn.Name = "IndexDataGridViewCheckBoxColumn"
        Me.IndexDataGridViewCheckBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Visualizza
        '
        Me.Visualizza.HeaderText = "Visualizza"
        Me.Visualizza.Name = "Visualizza"
        Me.Visualizza.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Visualizza.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Griglia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1188, 743)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Griglia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Griglia"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ControllaLaRicercaMancanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NomeTabellaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdTabellaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RicercaDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CampoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LungoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContatoreDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PrimaryKeyDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IndexDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Visualizza As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
