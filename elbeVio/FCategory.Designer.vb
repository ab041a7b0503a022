<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCategory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FCategory))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.FTreeCategory = New System.Windows.Forms.TreeView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.FChildCheck = New System.Windows.Forms.CheckBox()
        Me.FLoadTree = New System.Windows.Forms.CheckBox()
        Me.FIsMenu = New System.Windows.Forms.CheckBox()
        Me.FTextValues = New System.Windows.Forms.Label()
        Me.FBOK = New System.Windows.Forms.Button()
        Me.FBStorno = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(505, 444)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(499, 398)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel3.Controls.Add(Me.ToolStrip1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(499, 398)
        Me.Panel3.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.FTreeCategory, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(499, 373)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'FTreeCategory
        '
        Me.FTreeCategory.CheckBoxes = True
        Me.FTreeCategory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FTreeCategory.Location = New System.Drawing.Point(13, 13)
        Me.FTreeCategory.Name = "FTreeCategory"
        Me.FTreeCategory.Size = New System.Drawing.Size(473, 347)
        Me.FTreeCategory.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripButton4, Me.ToolStripSeparator2, Me.ToolStripTextBox1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 373)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(499, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(50, 22)
        Me.ToolStripLabel1.Tag = "MAI00158"
        Me.ToolStripLabel1.Text = "_Hledat:"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton4.Image = Global.elbeVio.My.Resources.Resources.unselectall
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripButton4.Tag = "MAC00014"
        Me.ToolStripButton4.Text = "_Odznačit vše"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(300, 25)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.FChildCheck)
        Me.Panel2.Controls.Add(Me.FLoadTree)
        Me.Panel2.Controls.Add(Me.FIsMenu)
        Me.Panel2.Controls.Add(Me.FTextValues)
        Me.Panel2.Controls.Add(Me.FBOK)
        Me.Panel2.Controls.Add(Me.FBStorno)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 407)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(499, 34)
        Me.Panel2.TabIndex = 2
        '
        'FChildCheck
        '
        Me.FChildCheck.AutoSize = True
        Me.FChildCheck.Location = New System.Drawing.Point(224, 11)
        Me.FChildCheck.Name = "FChildCheck"
        Me.FChildCheck.Size = New System.Drawing.Size(80, 17)
        Me.FChildCheck.TabIndex = 25
        Me.FChildCheck.Text = "ChildCheck"
        Me.FChildCheck.UseVisualStyleBackColor = True
        Me.FChildCheck.Visible = False
        '
        'FLoadTree
        '
        Me.FLoadTree.AutoSize = True
        Me.FLoadTree.Location = New System.Drawing.Point(144, 8)
        Me.FLoadTree.Name = "FLoadTree"
        Me.FLoadTree.Size = New System.Drawing.Size(72, 17)
        Me.FLoadTree.TabIndex = 24
        Me.FLoadTree.Text = "LoadTree"
        Me.FLoadTree.UseVisualStyleBackColor = True
        Me.FLoadTree.Visible = False
        '
        'FIsMenu
        '
        Me.FIsMenu.AutoSize = True
        Me.FIsMenu.Location = New System.Drawing.Point(64, 9)
        Me.FIsMenu.Name = "FIsMenu"
        Me.FIsMenu.Size = New System.Drawing.Size(61, 17)
        Me.FIsMenu.TabIndex = 23
        Me.FIsMenu.Text = "IsMenu"
        Me.FIsMenu.UseVisualStyleBackColor = True
        Me.FIsMenu.Visible = False
        '
        'FTextValues
        '
        Me.FTextValues.Location = New System.Drawing.Point(6, 14)
        Me.FTextValues.Name = "FTextValues"
        Me.FTextValues.Size = New System.Drawing.Size(52, 11)
        Me.FTextValues.TabIndex = 22
        Me.FTextValues.Text = "Label1"
        Me.FTextValues.Visible = False
        '
        'FBOK
        '
        Me.FBOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBOK.Location = New System.Drawing.Point(423, 5)
        Me.FBOK.Name = "FBOK"
        Me.FBOK.Size = New System.Drawing.Size(67, 23)
        Me.FBOK.TabIndex = 21
        Me.FBOK.Tag = "GLO00001"
        Me.FBOK.Text = "_Ok"
        Me.FBOK.UseVisualStyleBackColor = True
        '
        'FBStorno
        '
        Me.FBStorno.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.FBStorno.Location = New System.Drawing.Point(350, 5)
        Me.FBStorno.Name = "FBStorno"
        Me.FBStorno.Size = New System.Drawing.Size(67, 23)
        Me.FBStorno.TabIndex = 20
        Me.FBStorno.Tag = "GLO00004"
        Me.FBStorno.Text = "_Storno"
        Me.FBStorno.UseVisualStyleBackColor = True
        '
        'FCategory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(505, 444)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FCategory"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "MAI00103"
        Me.Text = "_Kategorie"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents FBOK As System.Windows.Forms.Button
    Friend WithEvents FBStorno As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents FTreeCategory As System.Windows.Forms.TreeView
    Friend WithEvents FTextValues As System.Windows.Forms.Label
    Friend WithEvents FIsMenu As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FLoadTree As System.Windows.Forms.CheckBox
    Friend WithEvents FChildCheck As System.Windows.Forms.CheckBox

End Class
