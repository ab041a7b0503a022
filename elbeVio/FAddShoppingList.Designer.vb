<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAddShoppingList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAddShoppingList))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text_name = New System.Windows.Forms.ComboBox()
        Me.FGridIngredients = New System.Windows.Forms.DataGridView()
        Me.SID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Koupit = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me._Mnozstvi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Jednotka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Surovina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rBodyCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._NazevReceptu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Text_Filter = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip_2 = New System.Windows.Forms.ToolStrip()
        Me.ToolBar_SelectAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolBar_UnSelect = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBar_Up = New System.Windows.Forms.ToolStripButton()
        Me.ToolBar_Down = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBar_New = New System.Windows.Forms.ToolStripButton()
        Me.ToolBar_Edit = New System.Windows.Forms.ToolStripButton()
        Me.ToolBar_Convert = New System.Windows.Forms.ToolStripButton()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_insert = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        CType(Me.FGridIngredients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Tag = "SHL00014"
        Me.Label1.Text = "_Název nákupního seznamu:"
        '
        'Text_name
        '
        Me.Text_name.FormattingEnabled = True
        Me.Text_name.Location = New System.Drawing.Point(203, 17)
        Me.Text_name.MaxLength = 255
        Me.Text_name.Name = "Text_name"
        Me.Text_name.Size = New System.Drawing.Size(416, 21)
        Me.Text_name.TabIndex = 43
        '
        'FGridIngredients
        '
        Me.FGridIngredients.AllowUserToAddRows = False
        Me.FGridIngredients.AllowUserToDeleteRows = False
        Me.FGridIngredients.AllowUserToResizeRows = False
        Me.FGridIngredients.BackgroundColor = System.Drawing.Color.White
        Me.FGridIngredients.CausesValidation = False
        Me.FGridIngredients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridIngredients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SID, Me.rID, Me._Koupit, Me._Mnozstvi, Me._Jednotka, Me._Surovina, Me.rBodyCount, Me.rUnit, Me._NazevReceptu})
        Me.FGridIngredients.Cursor = System.Windows.Forms.Cursors.Default
        Me.FGridIngredients.Location = New System.Drawing.Point(15, 57)
        Me.FGridIngredients.MultiSelect = False
        Me.FGridIngredients.Name = "FGridIngredients"
        Me.FGridIngredients.RowHeadersVisible = False
        Me.FGridIngredients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridIngredients.Size = New System.Drawing.Size(604, 412)
        Me.FGridIngredients.TabIndex = 42
        '
        'SID
        '
        Me.SID.HeaderText = "IngredientID"
        Me.SID.Name = "SID"
        Me.SID.ReadOnly = True
        Me.SID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SID.Visible = False
        '
        'rID
        '
        Me.rID.HeaderText = "RecID"
        Me.rID.Name = "rID"
        Me.rID.ReadOnly = True
        Me.rID.Visible = False
        '
        '_Koupit
        '
        Me._Koupit.HeaderText = "EDR00089"
        Me._Koupit.Name = "_Koupit"
        Me._Koupit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me._Koupit.Width = 50
        '
        '_Mnozstvi
        '
        DataGridViewCellStyle1.Format = "N2"
        Me._Mnozstvi.DefaultCellStyle = DataGridViewCellStyle1
        Me._Mnozstvi.HeaderText = "EDR00025"
        Me._Mnozstvi.Name = "_Mnozstvi"
        Me._Mnozstvi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._Mnozstvi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Mnozstvi.Width = 60
        '
        '_Jednotka
        '
        Me._Jednotka.HeaderText = "EDR00026"
        Me._Jednotka.Name = "_Jednotka"
        Me._Jednotka.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me._Jednotka.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Jednotka.Width = 60
        '
        '_Surovina
        '
        Me._Surovina.HeaderText = "EDR00027"
        Me._Surovina.Name = "_Surovina"
        Me._Surovina.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Surovina.Width = 200
        '
        'rBodyCount
        '
        Me.rBodyCount.HeaderText = "RecBodyCount"
        Me.rBodyCount.Name = "rBodyCount"
        Me.rBodyCount.ReadOnly = True
        Me.rBodyCount.Visible = False
        '
        'rUnit
        '
        Me.rUnit.HeaderText = "RecUnit"
        Me.rUnit.Name = "rUnit"
        Me.rUnit.ReadOnly = True
        Me.rUnit.Visible = False
        '
        '_NazevReceptu
        '
        Me._NazevReceptu.HeaderText = "SHL00026"
        Me._NazevReceptu.Name = "_NazevReceptu"
        Me._NazevReceptu.ReadOnly = True
        Me._NazevReceptu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._NazevReceptu.Width = 210
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Tag = "SHL00030"
        Me.Label2.Text = "Omezení za recept:"
        Me.Label2.Visible = False
        '
        'Text_Filter
        '
        Me.Text_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Text_Filter.FormattingEnabled = True
        Me.Text_Filter.Location = New System.Drawing.Point(203, 64)
        Me.Text_Filter.Name = "Text_Filter"
        Me.Text_Filter.Size = New System.Drawing.Size(416, 21)
        Me.Text_Filter.TabIndex = 47
        Me.Text_Filter.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip_2)
        Me.Panel1.Location = New System.Drawing.Point(15, 469)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(604, 24)
        Me.Panel1.TabIndex = 48
        '
        'ToolStrip_2
        '
        Me.ToolStrip_2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip_2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBar_SelectAll, Me.ToolBar_UnSelect, Me.ToolStripSeparator1, Me.ToolBar_Up, Me.ToolBar_Down, Me.ToolStripSeparator3, Me.ToolBar_New, Me.ToolBar_Edit, Me.ToolBar_Convert})
        Me.ToolStrip_2.Location = New System.Drawing.Point(0, -1)
        Me.ToolStrip_2.Name = "ToolStrip_2"
        Me.ToolStrip_2.Size = New System.Drawing.Size(604, 25)
        Me.ToolStrip_2.TabIndex = 5
        Me.ToolStrip_2.Text = "ToolStrip2"
        '
        'ToolBar_SelectAll
        '
        Me.ToolBar_SelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_SelectAll.Image = CType(resources.GetObject("ToolBar_SelectAll.Image"), System.Drawing.Image)
        Me.ToolBar_SelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_SelectAll.Name = "ToolBar_SelectAll"
        Me.ToolBar_SelectAll.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_SelectAll.Tag = "MAI00136"
        Me.ToolBar_SelectAll.Text = "ToolStripButton5"
        '
        'ToolBar_UnSelect
        '
        Me.ToolBar_UnSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_UnSelect.Image = CType(resources.GetObject("ToolBar_UnSelect.Image"), System.Drawing.Image)
        Me.ToolBar_UnSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_UnSelect.Name = "ToolBar_UnSelect"
        Me.ToolBar_UnSelect.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_UnSelect.Tag = "MAI00137"
        Me.ToolBar_UnSelect.Text = "ToolStripButton7"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBar_Up
        '
        Me.ToolBar_Up.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_Up.Image = CType(resources.GetObject("ToolBar_Up.Image"), System.Drawing.Image)
        Me.ToolBar_Up.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_Up.Name = "ToolBar_Up"
        Me.ToolBar_Up.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_Up.Tag = "SHL00046"
        Me.ToolBar_Up.Text = "ToolStripButton2"
        '
        'ToolBar_Down
        '
        Me.ToolBar_Down.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_Down.Image = CType(resources.GetObject("ToolBar_Down.Image"), System.Drawing.Image)
        Me.ToolBar_Down.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_Down.Name = "ToolBar_Down"
        Me.ToolBar_Down.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_Down.Tag = "SHL00045"
        Me.ToolBar_Down.Text = "ToolStripButton3"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolBar_New
        '
        Me.ToolBar_New.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_New.Image = CType(resources.GetObject("ToolBar_New.Image"), System.Drawing.Image)
        Me.ToolBar_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_New.Name = "ToolBar_New"
        Me.ToolBar_New.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_New.Tag = "SHL00027"
        Me.ToolBar_New.Text = "_Nová ingredience"
        '
        'ToolBar_Edit
        '
        Me.ToolBar_Edit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_Edit.Image = CType(resources.GetObject("ToolBar_Edit.Image"), System.Drawing.Image)
        Me.ToolBar_Edit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_Edit.Name = "ToolBar_Edit"
        Me.ToolBar_Edit.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_Edit.Tag = "SHL00028"
        Me.ToolBar_Edit.Text = "_Oprava ingredience"
        Me.ToolBar_Edit.Visible = False
        '
        'ToolBar_Convert
        '
        Me.ToolBar_Convert.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_Convert.Image = CType(resources.GetObject("ToolBar_Convert.Image"), System.Drawing.Image)
        Me.ToolBar_Convert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_Convert.Name = "ToolBar_Convert"
        Me.ToolBar_Convert.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_Convert.Tag = "SHL00029"
        Me.ToolBar_Convert.Text = "_Přepočítat"
        Me.ToolBar_Convert.Visible = False
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_Cancel.Location = New System.Drawing.Point(333, 502)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(67, 23)
        Me.Button_Cancel.TabIndex = 50
        Me.Button_Cancel.Tag = "GLO00002"
        Me.Button_Cancel.Text = "_Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_insert
        '
        Me.Button_insert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_insert.Location = New System.Drawing.Point(406, 502)
        Me.Button_insert.Name = "Button_insert"
        Me.Button_insert.Size = New System.Drawing.Size(213, 23)
        Me.Button_insert.TabIndex = 51
        Me.Button_insert.Tag = "SHL00003"
        Me.Button_insert.Text = "_Přidat do nákupního seznamu"
        Me.Button_insert.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(20, 508)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(272, 12)
        Me.Label24.TabIndex = 52
        Me.Label24.Tag = "SHL00048"
        Me.Label24.Text = "_Pouze označené recepty budou vloženy do nákupního seznamu."
        '
        'FAddShoppingList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(634, 532)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Button_insert)
        Me.Controls.Add(Me.FGridIngredients)
        Me.Controls.Add(Me.Button_Cancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Text_Filter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text_name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAddShoppingList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "SHL00031"
        Me.Text = "_Pridat do nakupniho seznamu"
        CType(Me.FGridIngredients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip_2.ResumeLayout(False)
        Me.ToolStrip_2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text_name As System.Windows.Forms.ComboBox
    Friend WithEvents FGridIngredients As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip_2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolBar_SelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_UnSelect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_Convert As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBar_Up As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_Down As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBar_New As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_insert As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Koupit As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _Mnozstvi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Jednotka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Surovina As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rBodyCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _NazevReceptu As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
