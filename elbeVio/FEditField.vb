Public Class FEditField

    Private Sub FEditField_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'preklad nazvu formu
        If Me.Text = "_Definice uzivatelske polozky" Then LokalForm(Me)

        ' Load List Data Source For ComboBox_Owner
        Call LoadOwnerList()

        'focus se da do textboxu nazev
        Text_Name.Focus()

        Call GlobalProcedurs.SendGAnalytics("FEditField", "Load", "", "", "")

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' TextDefItem holds a zero-based index, so the group number used here is one higher. A new
        ' item's rPositions and rID are each the current maximum plus 1. The form closes and the
        ' tree reloads even when the SQL fails.
        Dim SSQL As String
        Dim rPositions As Integer
        Dim OwnerID As Integer

        ' Vyhledani ID nadrazene polozky
        If Text_Owner.Text <> "" Then
            ' This uses the same SelectedIndex + 1 group number as the owner list, so the name is
            ' resolved within that pack.
            OwnerID = mConvertUserFieldToInt(Text_Owner.Text, FSettings.ComboBox_UserFieldPack.SelectedIndex + 1)
        Else
            OwnerID = 0
        End If

        'Jestlize je nova polozka
        If Check_IsNew.CheckState = CheckState.Checked Then

            ' Vypocet cisla rPositions
            rPositions = mCInt(Firebird.SelectSQL("SELECT MAX(rPositions) FROM UserFields WHERE rUserDefItem = " & CInt(TextDefItem.Text) + 1)) + 1

            ' Vypocet cisla rID
            TextID.Text = mCInt(Firebird.SelectSQL("SELECT MAX(rID) FROM UserFields")) + 1

            ' Vytvoreni SSQL prikazu
            SSQL = "INSERT INTO UserFields (rID, rUserDefItem, rPositions, rName, rParent_ID) VALUES (" & SaveField(TextID.Text, 1) & ", " &
                SaveField(CInt(TextDefItem.Text) + 1, 1) & ", " &
                rPositions & ", " &
                SaveField(Text_Name.Text, 0) & ", " &
                SaveField(OwnerID, 1) &
                ")"

            'Spusti Vytvoreni nove polozky
            If ExecuteSQL(SSQL, False) <> "OK" Then
                MsgBox(Lng("ERR00020") & "!", MsgBoxStyle.Critical, Lng("ERR00012"))
            End If


            'Jinak se jine hodnoty zapisi pomoci UPDATE
        Else

            ' Vytvoreni SSQL prikazu
            SSQL = "UPDATE UserFields SET " &
                "rName = " & SaveField(Text_Name.Text, 0) & ", " &
                "rParent_ID = " & SaveField(OwnerID, 1) & " WHERE rID = " & TextID.Text

            'Spusti aktualizaci polozky
            If ExecuteSQL(SSQL, False) <> "OK" Then
                MsgBox(Lng("ERR00020") & "!", MsgBoxStyle.Critical, Lng("ERR00012"))
            End If

        End If

        'Nacteni TreeView v okne nastaveni
        If FSettings.ComboBox_UserFieldPack.SelectedItem Is Nothing = False Then FSettings.LoadTreeviewUserFields(FSettings.ComboBox_UserFieldPack.SelectedIndex)

        'Zavreni okna
        Close()

    End Sub

    ' Procedura Pro Nacteni Seznamu Vlastniku
    Public Sub LoadOwnerList()
        ' The caller must fill Text_Name and TextOwnerName before this runs. Rows with the item's
        ' own name are excluded so it cannot be chosen as its own parent.
        Dim i As Integer
        Dim rSelectedGroup As Integer
        Dim rArray() As String

        ' The stored rUserDefItem is one higher than the pack index. For example, index 2 reads
        ' rows with rUserDefItem 3.
        rSelectedGroup = FSettings.ComboBox_UserFieldPack.SelectedIndex

        ' Nacteni pole
        rArray = Firebird.SelectSQLArray("SELECT rName FROM UserFields WHERE rUserDefItem = " & rSelectedGroup + 1 &
                                         " AND (rName <> " & SaveField(Text_Name.Text, 4) & ") ORDER BY rName ASC")

        ' Vyprazdneni ComboBoxu
        Text_Owner.Items.Clear()

        ' Pridani prazdne hodnoty
        Text_Owner.Items.Add("")

        ' Naplneni ComboBox
        For i = 0 To UBound(rArray)
            ' The empty first entry lets the user pick "no parent". OK saves that choice as 0.
            Text_Owner.Items.Add(rArray(i))
        Next

        ' Vyplneni nadrazene polozky pokud existuje
        If TextOwnerName.Text <> "" Then Text_Owner.Text = TextOwnerName.Text
    End Sub

End Class
