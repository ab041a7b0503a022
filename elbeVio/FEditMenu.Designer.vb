<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditMenu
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FTName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.FTCategory = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FTag = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FTagsList = New System.Windows.Forms.ListBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FTNote = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FGrid = New System.Windows.Forms.DataGridView()
        Me.SRowID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SRecipeID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._Nazev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.FBOK = New System.Windows.Forms.Button()
        Me.FBStorno = New System.Windows.Forms.Button()
        Me.FID = New System.Windows.Forms.TextBox()
        Me.FSelectRecipesID = New System.Windows.Forms.TextBox()
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "EDR00009"
        Me.Label1.Text = "_Název:"
        '
        'FTName
        '
        Me.FTName.Location = New System.Drawing.Point(100, 12)
        Me.FTName.MaxLength = 255
        Me.FTName.Name = "FTName"
        Me.FTName.Size = New System.Drawing.Size(445, 20)
        Me.FTName.TabIndex = 1
        Me.FTName.Tag = "EDR00009"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "EDR00010"
        Me.Label2.Text = "_Kategorie:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(100, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(43, 22)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(149, 39)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(396, 20)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TabStop = False
        '
        'FTCategory
        '
        Me.FTCategory.Location = New System.Drawing.Point(298, 39)
        Me.FTCategory.Name = "FTCategory"
        Me.FTCategory.Size = New System.Drawing.Size(247, 20)
        Me.FTCategory.TabIndex = 5
        Me.FTCategory.Tag = "EDR00010"
        Me.FTCategory.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Tag = "EDR00076"
        Me.Label3.Text = "_Tag:"
        '
        'FTag
        '
        Me.FTag.FormattingEnabled = True
        Me.FTag.Location = New System.Drawing.Point(100, 66)
        Me.FTag.Name = "FTag"
        Me.FTag.Size = New System.Drawing.Size(372, 21)
        Me.FTag.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(478, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 22)
        Me.Button2.TabIndex = 8
        Me.Button2.Tag = "EDR00032"
        Me.Button2.Text = "_Přidat"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FTagsList
        '
        Me.FTagsList.FormattingEnabled = True
        Me.FTagsList.Location = New System.Drawing.Point(100, 93)
        Me.FTagsList.Name = "FTagsList"
        Me.FTagsList.Size = New System.Drawing.Size(372, 56)
        Me.FTagsList.TabIndex = 9
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(478, 93)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(67, 22)
        Me.Button3.TabIndex = 10
        Me.Button3.Tag = "EDR00034"
        Me.Button3.Text = "_Vymazat"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Tag = "EDR00006"
        Me.Label4.Text = "_Poznámka:"
        '
        'FTNote
        '
        Me.FTNote.Location = New System.Drawing.Point(100, 157)
        Me.FTNote.Multiline = True
        Me.FTNote.Name = "FTNote"
        Me.FTNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FTNote.Size = New System.Drawing.Size(445, 50)
        Me.FTNote.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Tag = "MAI00001"
        Me.Label5.Text = "_Recepty:"
        '
        'FGrid
        '
        Me.FGrid.AllowUserToAddRows = False
        Me.FGrid.AllowUserToDeleteRows = False
        Me.FGrid.AllowUserToResizeRows = False
        Me.FGrid.BackgroundColor = System.Drawing.Color.White
        Me.FGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.FGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SRowID, Me.SRecipeID, Me._Nazev})
        Me.FGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.FGrid.Location = New System.Drawing.Point(100, 213)
        Me.FGrid.MultiSelect = False
        Me.FGrid.Name = "FGrid"
        Me.FGrid.RowHeadersVisible = False
        Me.FGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGrid.Size = New System.Drawing.Size(372, 230)
        Me.FGrid.TabIndex = 14
        '
        'SRowID
        '
        Me.SRowID.HeaderText = "ID"
        Me.SRowID.Name = "SRowID"
        Me.SRowID.ReadOnly = True
        Me.SRowID.Visible = False
        '
        'SRecipeID
        '
        Me.SRecipeID.HeaderText = "RecID"
        Me.SRecipeID.Name = "SRecipeID"
        Me.SRecipeID.ReadOnly = True
        Me.SRecipeID.Visible = False
        '
        '_Nazev
        '
        Me._Nazev.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._Nazev.HeaderText = "MAI00104"
        Me._Nazev.Name = "_Nazev"
        Me._Nazev.ReadOnly = True
        Me._Nazev.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(478, 213)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(67, 22)
        Me.Button4.TabIndex = 15
        Me.Button4.Tag = "EDR00032"
        Me.Button4.Text = "_Přidat..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(478, 241)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(67, 22)
        Me.Button5.TabIndex = 16
        Me.Button5.Tag = "EDR00034"
        Me.Button5.Text = "_Vymazat"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(478, 277)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(67, 22)
        Me.Button6.TabIndex = 17
        Me.Button6.Tag = "EDR00035"
        Me.Button6.Text = "_Nahoru"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(478, 305)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(67, 22)
        Me.Button7.TabIndex = 18
        Me.Button7.Tag = "EDR00036"
        Me.Button7.Text = "_Dolů"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'FBOK
        '
        Me.FBOK.Location = New System.Drawing.Point(405, 456)
        Me.FBOK.Name = "FBOK"
        Me.FBOK.Size = New System.Drawing.Size(67, 23)
        Me.FBOK.TabIndex = 19
        Me.FBOK.Tag = "GLO00003"
        Me.FBOK.Text = "_Ok"
        Me.FBOK.UseVisualStyleBackColor = True
        '
        'FBStorno
        '
        Me.FBStorno.Location = New System.Drawing.Point(478, 456)
        Me.FBStorno.Name = "FBStorno"
        Me.FBStorno.Size = New System.Drawing.Size(67, 23)
        Me.FBStorno.TabIndex = 20
        Me.FBStorno.Tag = "GLO00004"
        Me.FBStorno.Text = "_Storno"
        Me.FBStorno.UseVisualStyleBackColor = True
        '
        'FID
        '
        Me.FID.Location = New System.Drawing.Point(12, 458)
        Me.FID.Name = "FID"
        Me.FID.Size = New System.Drawing.Size(40, 20)
        Me.FID.TabIndex = 21
        Me.FID.TabStop = False
        Me.FID.Visible = False
        '
        'FSelectRecipesID
        '
        Me.FSelectRecipesID.Location = New System.Drawing.Point(58, 458)
        Me.FSelectRecipesID.Name = "FSelectRecipesID"
        Me.FSelectRecipesID.Size = New System.Drawing.Size(40, 20)
        Me.FSelectRecipesID.TabIndex = 22
        Me.FSelectRecipesID.TabStop = False
        Me.FSelectRecipesID.Visible = False
        '
        'FEditMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.FBStorno
        Me.ClientSize = New System.Drawing.Size(560, 491)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FTName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.FTCategory)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FTag)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.FTagsList)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FTNote)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FGrid)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.FBOK)
        Me.Controls.Add(Me.FBStorno)
        Me.Controls.Add(Me.FID)
        Me.Controls.Add(Me.FSelectRecipesID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEditMenu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "CAL00038"
        Me.Text = "_Jídelní menu"
        CType(Me.FGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FTName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FTCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FTag As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents FTagsList As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FTNote As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SRowID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SRecipeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _Nazev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents FBOK As System.Windows.Forms.Button
    Friend WithEvents FBStorno As System.Windows.Forms.Button
    Friend WithEvents FID As System.Windows.Forms.TextBox
    Friend WithEvents FSelectRecipesID As System.Windows.Forms.TextBox
End Class
