''' <summary>
''' Adds each selected recipe to a calendar date and meal slot, or edits one existing entry when
''' Text_ID is filled. Loading lists the recipe names for SelectedIds; OK sends the date and slot to
''' eAddRecipeToCallendar once per non-blank id, or to eEditRecipeToCallendar once, then shows
''' FOkDialog and closes.
''' </summary>
Public Class FAddCallendar
    Private Sub FAddCallendar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Localisation and today's date are applied only while the caption still holds this
        ' placeholder, before it is replaced below.
        If Me.Text = "_Pridani receptu(u) do kalendare" Then
            Functions.LokalForm(Me)
            Date_Datum.Value = Now
        End If
        If Text_ID.Text = "" Then
            Me.Text = Functions.Lng(Me.Tag)
            ListBox_Recipes.Items.Clear()
            For a = 0 To UBound(SelectedIds)
                If SelectedIds(a) <> "" Then
                    ' Doubling quotes keeps each id inside the SQL string literal.
                    ListBox_Recipes.Items.Add(Firebird.SelectSQL("SELECT rName FROM Recipe WHERE rID = '" & Replace(SelectedIds(a), "'", "''") & "'"))
                End If
            Next a
        Else
            Me.Text = Functions.Lng("CAL00027")
        End If
        SendGAnalytics("FAddCallendar", "Load", "", "", "")
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Slot stays 2 when no radio button is checked; RadioButton_Snidane gives 0,
        ' RadioButton_Obed 1.
        Dim intData As Integer = 2
        If RadioButton_Snidane.Checked = True Then
            intData = 0
        Else
            If RadioButton_Obed.Checked = True Then
                intData = 1
            Else
                If RadioButton_Vecere.Checked = True Then intData = 2
            End If
        End If
        If Text_ID.Text = "" Then
            For a = 0 To UBound(SelectedIds)
                If Trim(SelectedIds(a)) <> "" Then
                    eAddRecipeToCallendar(Date_Datum.Value, intData, SelectedIds(a))
                End If
            Next a
        Else
            eEditRecipeToCallendar(Date_Datum.Value, intData, Text_ID.Text)
        End If
        With FOkDialog
            ' CAL00036 is chosen whenever SelectedIds has one slot, even in edit mode.
            If UBound(SelectedIds) = 0 Then
                .FText.Text = Functions.Lng("CAL00036")
            Else
                .FText.Text = Functions.Lng("CAL00037")
            End If
            .Show()
        End With
        Me.Close()
    End Sub
End Class
