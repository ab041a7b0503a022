' Edits one entry of the Start panel, stored as a row in USERQUERY with a name, an SQL text, a
' picture file, an order and a hidden flag. Setting FID either loads that row into the controls or
' resets them for a new entry. Load fills the picture list from the Start templates folder. OK
' inserts or updates the row, shifts the order of the other rows, and then rebuilds the start page
' HTML in FMain.
Imports FirebirdSql.Data.FirebirdClient
Public Class FStartItem
    Private Sub FStartItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim pFiles() As String
        ' LokalForm runs only while the caption still equals this literal.
        If Me.Text = "_Položka Start panelu" Then LokalForm(Me)

        ComboBox1.Items.Clear()
        pFiles = System.IO.Directory.GetFiles(Main.App.PathApplicationData & "\Templates\Files\Start")
        ' UBound of an empty array is -1, so an empty folder adds no items.
        For I As Integer = 0 To UBound(pFiles)
            ComboBox1.Items.Add(IO.Path.GetFileName(pFiles(I)))
        Next
        ' Clearing the items can blank the combo text, so the picture name that FID_TextChanged
        ' saved in FPictureText is put back.
        ComboBox1.Text = FPictureText.Text

        ' A new entry with no picture chosen falls back to default.png.
        If FID.Text = "" And ComboBox1.Text = "" Then ComboBox1.Text = "default.png"

        SendGAnalytics("FStartItem", "Load", "", "", "")
    End Sub

    Private Sub FBStorno_Click(sender As Object, e As EventArgs) Handles FBStorno.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub FBOK_Click(sender As Object, e As EventArgs) Handles FBOK.Click
        Dim pStr, pRegis As String
        Dim pInt As Integer
        Dim I As DialogResult

        pStr = ""
        pStr = FID.Text

        ' Both the name and the SQL are required; otherwise the Else branch shows an error.
        If FName.Text <> "" And FSQL.Text <> "" Then
            If pStr = "" Then
                pRegis = ""
                ' Looks for another entry with the same name, ignoring case; single quotes are
                ' doubled inside the literal.
                pRegis = SelectSQL("SELECT rID FROM USERQUERY " &
                                        "WHERE Upper(RNAME) = '" & Replace(UCase(FName.Text), "'", "''") & "'")
                If pRegis <> "" Then
                    I = MessageBox.Show(Lng("STP00004") & "?", Lng("GLO00007"), MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    ' Yes overwrites the found row, No leaves pStr empty so a second row with the
                    ' same name is added, and Cancel saves nothing.
                    Select Case I
                        Case DialogResult.Yes
                            pStr = pRegis ' Přepsat stávající
                        Case DialogResult.Cancel
                            Exit Sub
                    End Select
                End If
            End If
            ' A new row makes room at its position. For example, with FOrder 3, rows with RORDER 3
            ' and 4 become 4 and 5, and the new row takes 3.
            If pStr = "" Then
                ' Budeme přidávat
                ExecuteSQL("UPDATE USERQUERY SET RORDER = RORDER+1 " &
                                               "WHERE RORDER > " & FOrder.Value - 1, False)
                ' The new RID is the current maximum RID plus one.
                pInt = mCIntPlus(SelectSQL("SELECT MAX(RID) FROM USERQUERY"))
                pInt = pInt + 1
                ExecuteSQL("INSERT INTO USERQUERY (RID, RORDER, RHIDDEN, RNAME, RSELECT, RPICTURE) " &
                              "VALUES (" & pInt & ", " & FOrder.Value & ", " &
                              SaveField(mBoolToInt(FHidden.Checked), enmFieldType.cInt) & ", " &
                              SaveField(FName.Text, enmFieldType.cText) & ", " &
                              SaveField(FSQL.Text, enmFieldType.cText) & ", " &
                              SaveField(ComboBox1.Text, enmFieldType.cText) & ")", False)
            Else
                ' Upravujeme stávající
                ExecuteSQL("UPDATE USERQUERY SET RORDER = RORDER+1 " &
                                                "WHERE RORDER > " & FOrder.Value - 1 & " AND RID <> " & pStr, False)
                ' The edited row was left out of the shift above and now takes the chosen position
                ' directly.
                ExecuteSQL("UPDATE USERQUERY SET " &
                                    "RORDER = " & FOrder.Value & ", " &
                                    "RHIDDEN = " & SaveField(mBoolToInt(FHidden.Checked), enmFieldType.cInt) & ", " &
                                    "RNAME = " & SaveField(FName.Text, enmFieldType.cText) & ", " &
                                    "RSELECT = " & SaveField(FSQL.Text, enmFieldType.cText) & ", " &
                                    "RPICTURE = " & SaveField(ComboBox1.Text, enmFieldType.cText) & " " &
                                    "WHERE RID = " & pStr, False)
            End If

            ' Obnovení panelu
            FMain.FHtmlStart.DocumentText = CreateStartPage()

            With FOkDialog
                .FText.Text = Lng("GLO00029")
                .Show()
            End With
            ' The dialog closes with Cancel even after a save; the refresh and the confirmation
            ' are what reflect success.
            Me.DialogResult = DialogResult.Cancel
        Else
            If FName.Text = "" Then
                ' The label naming the missing field is appended only when the name is the empty
                ' one.
                I = MessageBox.Show(Lng("ERR00010") & " '" & Label1.Text & "'", Lng("ERR00011"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                I = MessageBox.Show(Lng("ERR00010"), Lng("ERR00011"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "" Then Exit Sub
        ' The path is built with backslashes, which are replaced by the platform's separator.
        FPicture.Image = Image.FromFile(Replace(Main.App.PathApplicationData & "\Templates\Files\Start\" & ComboBox1.Text, "\", IO.Path.DirectorySeparatorChar))
        FPicture = eResizeViewPicture(FPicture, ComboBox1.Text, 128)
    End Sub

    Private Sub FID_Click(sender As Object, e As EventArgs) Handles FID.Click
    End Sub

    Private Sub FID_TextChanged(sender As Object, e As EventArgs) Handles FID.TextChanged
        Dim pField(,) As String
        Dim sSQL As String
        ' "-" counts as no ID: the controls are cleared and the order defaults to one past the
        ' current maximum.
        If FID.Text = "" Or FID.Text = "-" Then
            FName.Text = ""
            ComboBox1.Text = ""
            FPictureText.Text = ""
            FOrder.Value = mCIntPlus(SelectSQL("SELECT MAX(rOrder) FROM USERQUERY")) + 1
        Else
            sSQL = "SELECT RID, RNAME, RPICTURE, RSELECT, RORDER, RHIDDEN FROM USERQUERY WHERE RID = " & FID.Text
            pField = Firebird.SelectSQLArrayExpanded(sSQL)
            ' pField is indexed (column, row). An empty RID means no row matched, and the controls
            ' are left unchanged.
            If pField(0, 0) <> "" Then
                FName.Text = pField(1, 0)
                FSQL.Text = pField(3, 0)
                ComboBox1.Text = pField(2, 0)
                ' FPictureText is also set so that Load can restore the picture after it refills
                ' the list.
                FPictureText.Text = pField(2, 0)
                FOrder.Value = mCIntPlus(pField(4, 0))
                FHidden.Checked = mCBool(pField(5, 0))
            End If
        End If
    End Sub

End Class
