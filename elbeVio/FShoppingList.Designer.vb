<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FShoppingList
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FShoppingList))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Text_name = New System.Windows.Forms.ComboBox()
        Me.Button_print = New System.Windows.Forms.Button()
        Me.FContextmenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menu_new = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.menu_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.FGridIngredients = New System.Windows.Forms.DataGridView()
        Me.SID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Oznaceno_1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me._Mnozstvi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Jednotka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Surovina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rBodyCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rUnit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._NazevReceptu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        Me.ToolBar_Delete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolBar_Convert = New System.Windows.Forms.ToolStripButton()
        Me.Text_Filter = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_AddGoogleCallendar = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button_Merge = New System.Windows.Forms.Button()
        Me.FContextmenu.SuspendLayout()
        CType(Me.FGridIngredients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(548, 503)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 35
        Me.Cancel_Button.Tag = "GLO00002"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Text_name
        '
        Me.Text_name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Text_name.FormattingEnabled = True
        Me.Text_name.Location = New System.Drawing.Point(200, 13)
        Me.Text_name.MaxLength = 255
        Me.Text_name.Name = "Text_name"
        Me.Text_name.Size = New System.Drawing.Size(399, 21)
        Me.Text_name.TabIndex = 40
        '
        'Button_print
        '
        Me.Button_print.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_print.Location = New System.Drawing.Point(12, 503)
        Me.Button_print.Name = "Button_print"
        Me.Button_print.Size = New System.Drawing.Size(98, 23)
        Me.Button_print.TabIndex = 44
        Me.Button_print.Tag = "GLO00023"
        Me.Button_print.Text = "_Vytisknout"
        Me.Button_print.UseVisualStyleBackColor = True
        '
        'FContextmenu
        '
        Me.FContextmenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_new, Me.menu_copy, Me.menu_rename, Me.menu_delete})
        Me.FContextmenu.Name = "FMenuGrid"
        Me.FContextmenu.ShowImageMargin = False
        Me.FContextmenu.Size = New System.Drawing.Size(211, 92)
        '
        'menu_new
        '
        Me.menu_new.Name = "menu_new"
        Me.menu_new.Size = New System.Drawing.Size(210, 22)
        Me.menu_new.Tag = "SHL00019"
        Me.menu_new.Text = "_Nový nákupní lístek"
        '
        'menu_copy
        '
        Me.menu_copy.Name = "menu_copy"
        Me.menu_copy.Size = New System.Drawing.Size(210, 22)
        Me.menu_copy.Tag = "SHL00020"
        Me.menu_copy.Text = "_Zkopírovat nákupní seznam"
        '
        'menu_rename
        '
        Me.menu_rename.Name = "menu_rename"
        Me.menu_rename.Size = New System.Drawing.Size(210, 22)
        Me.menu_rename.Tag = "SHL00021"
        Me.menu_rename.Text = "_Přejmenovat nákupní seznam"
        '
        'menu_delete
        '
        Me.menu_delete.Name = "menu_delete"
        Me.menu_delete.Size = New System.Drawing.Size(210, 22)
        Me.menu_delete.Tag = "SHL00022"
        Me.menu_delete.Text = "_Smazat nákupní seznam"
        '
        'FGridIngredients
        '
        Me.FGridIngredients.AllowUserToAddRows = False
        Me.FGridIngredients.AllowUserToDeleteRows = False
        Me.FGridIngredients.AllowUserToResizeRows = False
        Me.FGridIngredients.BackgroundColor = System.Drawing.Color.White
        Me.FGridIngredients.CausesValidation = False
        Me.FGridIngredients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGridIngredients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SID, Me.rID, Me.Oznaceno_1, Me._Mnozstvi, Me._Jednotka, Me._Surovina, Me.rBodyCount, Me.rUnit, Me._NazevReceptu, Me._ID})
        Me.FGridIngredients.Cursor = System.Windows.Forms.Cursors.Default
        Me.FGridIngredients.Location = New System.Drawing.Point(12, 53)
        Me.FGridIngredients.MultiSelect = False
        Me.FGridIngredients.Name = "FGridIngredients"
        Me.FGridIngredients.RowHeadersVisible = False
        Me.FGridIngredients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGridIngredients.Size = New System.Drawing.Size(604, 412)
        Me.FGridIngredients.TabIndex = 49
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
        'Oznaceno_1
        '
        Me.Oznaceno_1.HeaderText = ""
        Me.Oznaceno_1.Name = "Oznaceno_1"
        Me.Oznaceno_1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Oznaceno_1.Visible = False
        Me.Oznaceno_1.Width = 20
        '
        '_Mnozstvi
        '
        DataGridViewCellStyle8.Format = "N2"
        Me._Mnozstvi.DefaultCellStyle = DataGridViewCellStyle8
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
        '
        '_Surovina
        '
        Me._Surovina.HeaderText = "EDR00027"
        Me._Surovina.Name = "_Surovina"
        Me._Surovina.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me._Surovina.Width = 400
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
        Me._NazevReceptu.Visible = False
        Me._NazevReceptu.Width = 200
        '
        '_ID
        '
        Me._ID.HeaderText = "ID"
        Me._ID.Name = "_ID"
        Me._ID.ReadOnly = True
        Me._ID.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip_2)
        Me.Panel1.Location = New System.Drawing.Point(12, 465)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(604, 24)
        Me.Panel1.TabIndex = 54
        '
        'ToolStrip_2
        '
        Me.ToolStrip_2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip_2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBar_SelectAll, Me.ToolBar_UnSelect, Me.ToolStripSeparator1, Me.ToolBar_Up, Me.ToolBar_Down, Me.ToolStripSeparator3, Me.ToolBar_New, Me.ToolBar_Edit, Me.ToolBar_Delete, Me.ToolStripButton1, Me.ToolBar_Convert})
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
        Me.ToolBar_SelectAll.Visible = False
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
        Me.ToolBar_UnSelect.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator1.Visible = False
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
        'ToolBar_Delete
        '
        Me.ToolBar_Delete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolBar_Delete.Image = CType(resources.GetObject("ToolBar_Delete.Image"), System.Drawing.Image)
        Me.ToolBar_Delete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolBar_Delete.Name = "ToolBar_Delete"
        Me.ToolBar_Delete.Size = New System.Drawing.Size(23, 22)
        Me.ToolBar_Delete.Tag = "SHL00042"
        Me.ToolBar_Delete.Text = "_Smazání ingredience"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Tag = "SHL00043"
        Me.ToolStripButton1.Text = "_Smazani vsech polozek"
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
        'Text_Filter
        '
        Me.Text_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Text_Filter.FormattingEnabled = True
        Me.Text_Filter.Location = New System.Drawing.Point(200, 60)
        Me.Text_Filter.Name = "Text_Filter"
        Me.Text_Filter.Size = New System.Drawing.Size(416, 21)
        Me.Text_Filter.TabIndex = 53
        Me.Text_Filter.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Tag = "SHL00030"
        Me.Label2.Text = "Omezení za recept:"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(147, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Tag = "SHL00014"
        Me.Label3.Text = "_Název nákupního seznamu:"
        '
        'Button_AddGoogleCallendar
        '
        Me.Button_AddGoogleCallendar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button_AddGoogleCallendar.Location = New System.Drawing.Point(116, 503)
        Me.Button_AddGoogleCallendar.Name = "Button_AddGoogleCallendar"
        Me.Button_AddGoogleCallendar.Size = New System.Drawing.Size(193, 23)
        Me.Button_AddGoogleCallendar.TabIndex = 55
        Me.Button_AddGoogleCallendar.Tag = "GLO00025"
        Me.Button_AddGoogleCallendar.Text = "_Vložit do Google kalendáře"
        Me.Button_AddGoogleCallendar.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(598, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(17, 23)
        Me.Button2.TabIndex = 47
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button_Merge
        '
        Me.Button_Merge.Location = New System.Drawing.Point(315, 503)
        Me.Button_Merge.Name = "Button_Merge"
        Me.Button_Merge.Size = New System.Drawing.Size(111, 23)
        Me.Button_Merge.TabIndex = 56
        Me.Button_Merge.Tag = "SHL00049"
        Me.Button_Merge.Text = "_Sloučit položky"
        Me.Button_Merge.UseVisualStyleBackColor = True
        '
        'FShoppingList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(630, 534)
        Me.Controls.Add(Me.Button_Merge)
        Me.Controls.Add(Me.Button_AddGoogleCallendar)
        Me.Controls.Add(Me.FGridIngredients)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Text_Filter)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Button_print)
        Me.Controls.Add(Me.Text_name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FShoppingList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "SHL00001"
        Me.Text = "_Nakupni listek"
        Me.FContextmenu.ResumeLayout(False)
        CType(Me.FGridIngredients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip_2.ResumeLayout(False)
        Me.ToolStrip_2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Text_name As System.Windows.Forms.ComboBox
    Friend WithEvents Button_print As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FContextmenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu_new As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_rename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FGridIngredients As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip_2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolBar_SelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_UnSelect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBar_Up As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_Down As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolBar_New As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_Edit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBar_Convert As System.Windows.Forms.ToolStripButton
    Friend WithEvents Text_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolBar_Delete As System.Windows.Forms.ToolStripButton
    Friend WithEvents SID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Oznaceno_1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _Mnozstvi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Jednotka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Surovina As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rBodyCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _NazevReceptu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button_AddGoogleCallendar As System.Windows.Forms.Button
    Friend WithEvents Button_Merge As System.Windows.Forms.Button
End Class
