Public Class FAddNewEditMenu

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        FGrid2.Visible = Not RadioButton1.Checked
        Label1.Visible = Not RadioButton1.Checked
        ActualizeEnabledOK()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        FGrid2.Visible = RadioButton2.Checked
        Label1.Visible = RadioButton2.Checked
        ActualizeEnabledOK()
    End Sub

    Private Sub FAddNewEditMenu_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Reloading the grid loses the selection, so the row index is saved first and restored
        ' only if the new row count still covers it.
        Dim RadekG As Integer = FSelectRowGrid(FGrid2)
        LoadSmallRecipesGrid(FGrid2, "150,310", "FROM DININGMENU A ORDER BY A.RNAME ASC", True)
        If RadekG > -1 Then
            If FGrid2.Rows.Count > RadekG Then
                FGrid2.Rows(RadekG).Selected = True
            End If
        End If
        ActualizeEnabledOK()
    End Sub

    Private Sub FAddNewEditMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Localizes only while the title still holds the designer text.
        If Me.Text = "_Přidání receptu(ů) do menu" Then
            LokalForm(Me)
        End If
        SendGAnalytics("FAddNewEditMenu", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' A new menu needs nothing more; an existing one needs a selected row.
    ''' </summary>
    Public Sub ActualizeEnabledOK()
        If RadioButton1.Checked = True Then
            FBOK.Enabled = True
        Else
            If FSelectRowGrid(FGrid2) > -1 Then
                FBOK.Enabled = True
            Else
                FBOK.Enabled = False
            End If
        End If
    End Sub

    Private Sub FBOK_Click(sender As Object, e As EventArgs) Handles FBOK.Click
        If RadioButton1.Checked = True Then
            FEditMenu.FID.Text = ""
        Else
            ' Column 0 is the hidden identifier column; an empty FID means a new menu.
            FEditMenu.FID.Text = CStr(FGrid2.Item(0, FSelectRowGrid(FGrid2)).Value)
        End If
        Me.Close()
    End Sub

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint
    End Sub
End Class
