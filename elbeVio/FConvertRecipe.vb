''' <summary>
''' Lets the user rescale the current recipe to a different body count. On load, the form shows an
''' error and closes unless conversion is allowed and a positive count is stored. OK reloads the
''' recipe by its id and sets the shared MyBodyCount and MyConvertRecipe before calling
''' mShowRecipeDetail. The link resets the box to the count stored in the database.
''' </summary>
Public Class FConvertRecipe

    Private Sub FConvertRecipe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Localizes the form only while the title is still the untranslated placeholder.
        If Text = "_Prepocitani surovin" Then Call LokalForm(Me) ' pokud neni prelozen
        '=====================================
        If GetFieldValueRecipe("RNOCONVERSION", False) = 0 Then ' MOZE BYT PREPOCITANO
            ' Zero or a negative stored count cannot be scaled, so the form closes with an error.
            If GetFieldValueRecipe("RBODYCOUNT", False) > 0 Then ' jednorazovy recept
                FTBodyCount.Value = mCInt(GetFieldValueRecipe("RBODYCOUNT", False))
                Label4.Text = GetFieldValueRecipe("RUNIT", False)
                ' A blank or whitespace-only unit falls back to the lowercased localized default.
                If Trim(Label4.Text) = "" Then Label4.Text = LCase(Lng("MAI00155")) ' porce
            Else
                MsgBox(Lng("REC00004") + "!" + vbNewLine + Lng("REC00005") + ".", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Lng("REC00001"))
                ' Close does not leave Load, so the analytics call below still runs.
                Me.Close()
            End If
        Else
            MsgBox(Lng("REC00003") + "!" + vbNewLine + Lng("REC00005") + ".", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Lng("REC00001"))
            Me.Close()
        End If
        ' GA
        Call SendGAnalytics("FConvertRecipe", "Load", "", "", "")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim Id As String = GetFieldValueRecipe("RID", False) ' puvodni vychozi recept
        CashRecipeDataTable = Nothing
        PreviewHtmlID = ""
        Call NacteniReceptuQuick(Id)
        ' Example: stored 4, chosen 8 sets the flag True and MyBodyCount to 8; chosen 4 sets the
        ' flag False.
        If FTBodyCount.Value <> GetFieldValueRecipe("RBODYCOUNT", False) Then ' priznak prepocitani
            MyBodyCount = Convert.ToInt32(FTBodyCount.Value) ' tadz pocet poli se zobrazi ve formulari
            MyConvertRecipe = True
        Else
            MyConvertRecipe = False ' po prepoctu v recept vzdycky vrati hodnotu False
        End If
        Call mShowRecipeDetail() ' zobrazi se PrewHtml s novou hodnotou
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Single quotes in the id are doubled so it stays a valid SQL string literal.
        FTBodyCount.Value = SelectSQL("SELECT rBodyCount FROM Recipe WHERE rID = '" & Replace(Convert.ToString(GetFieldValueRecipe("RID", False)), "'", "''") & "'")
    End Sub

End Class
