<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEditIngredient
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEditIngredient))
        Me.Text_ID = New System.Windows.Forms.TextBox
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Text_Quantity = New System.Windows.Forms.TextBox
        Me.Text_Unit = New System.Windows.Forms.TextBox
        Me.Text_Caption = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Text_UserOK = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Text_ID
        '
        Me.Text_ID.Location = New System.Drawing.Point(33, 69)
        Me.Text_ID.Name = "Text_ID"
        Me.Text_ID.Size = New System.Drawing.Size(34, 20)
        Me.Text_ID.TabIndex = 28
        Me.Text_ID.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cancel_Button.Location = New System.Drawing.Point(296, 80)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 27
        Me.Cancel_Button.Tag = "GLO00020"
        Me.Cancel_Button.Text = "_Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_Button.Location = New System.Drawing.Point(369, 80)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 26
        Me.OK_Button.Tag = "GLO00001"
        Me.OK_Button.Text = "_OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Text_Quantity
        '
        Me.Text_Quantity.Location = New System.Drawing.Point(12, 32)
        Me.Text_Quantity.MaxLength = 5
        Me.Text_Quantity.Name = "Text_Quantity"
        Me.Text_Quantity.Size = New System.Drawing.Size(63, 20)
        Me.Text_Quantity.TabIndex = 30
        '
        'Text_Unit
        '
        Me.Text_Unit.Location = New System.Drawing.Point(81, 32)
        Me.Text_Unit.MaxLength = 50
        Me.Text_Unit.Name = "Text_Unit"
        Me.Text_Unit.Size = New System.Drawing.Size(72, 20)
        Me.Text_Unit.TabIndex = 31
        '
        'Text_Caption
        '
        Me.Text_Caption.Location = New System.Drawing.Point(159, 32)
        Me.Text_Caption.MaxLength = 255
        Me.Text_Caption.Name = "Text_Caption"
        Me.Text_Caption.Size = New System.Drawing.Size(277, 20)
        Me.Text_Caption.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Tag = "EDR00025"
        Me.Label1.Text = "_Množství"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Tag = "EDR00026"
        Me.Label2.Text = "_Jednotka"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(159, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Tag = "EDR00027"
        Me.Label3.Text = "_Text"
        '
        'Text_UserOK
        '
        Me.Text_UserOK.Location = New System.Drawing.Point(88, 71)
        Me.Text_UserOK.Name = "Text_UserOK"
        Me.Text_UserOK.Size = New System.Drawing.Size(36, 20)
        Me.Text_UserOK.TabIndex = 37
        Me.Text_UserOK.Visible = False
        '
        'FEditIngredient
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(449, 115)
        Me.Controls.Add(Me.Text_UserOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text_Caption)
        Me.Controls.Add(Me.Text_Unit)
        Me.Controls.Add(Me.Text_Quantity)
        Me.Controls.Add(Me.Text_ID)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FEditIngredient"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FEditIngredient"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Text_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Text_Quantity As System.Windows.Forms.TextBox
    Friend WithEvents Text_Unit As System.Windows.Forms.TextBox
    Friend WithEvents Text_Caption As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text_UserOK As System.Windows.Forms.TextBox
End Class
