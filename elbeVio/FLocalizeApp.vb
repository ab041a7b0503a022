''' <summary>
''' Lets a user edit a translation table in FGridLocalize and save it as a .lng file named after
''' Combo_Language; column 0 holds an ID, column 2 a reference text and column 1 the editable
''' translation. Selecting a row copies its translation into Text_Detail, and typing there writes
''' back into column 1, which recolours the row through CellValueChanged. mAutoEdit must be True
''' around any programmatic change to Text_Detail so that change is not written back. mUseEdit marks
''' unsaved user edits; it is cleared by Load and by a successful save, and it triggers the discard
''' prompt.
''' </summary>
Public Class FLocalizeApp
    ''' <summary>
    ''' Grid row that Text_Detail edits; only SelectionChanged sets it.
    ''' </summary>
    Private mActualRow As Integer
    Private mAutoEdit As Boolean = False
    Private mUseEdit As Boolean = False
    Private Sub FLocalizeApp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If mUseEdit Then
            ' Answering No cancels the close.
            If MsgBox(Lng("EDR00056") & "!" & vbNewLine & Lng("SET00073") & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    Private Sub FLocalizeApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.Text = "_Lokalizace programu" Then
            LokalForm(Me)
            Me.FGridLocalize.Columns(0).HeaderText = "ID"
        End If
        mUseEdit = False
        SendGAnalytics("FLocalizeApp", "Load", "", "", "")
    End Sub
    Private Sub FGridLocalize_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FGridLocalize.CellValueChanged
        If e.RowIndex > -1 Then
            ' A translation equal to its reference paints the row PeachPuff, otherwise White;
            ' CheckBox_Localize picks rows by this White colour. RowIndex -1 is the header row.
            If Me.FGridLocalize.Item(1, e.RowIndex).Value = Me.FGridLocalize.Item(2, e.RowIndex).Value Then
                Me.FGridLocalize.Item(0, e.RowIndex).Style.BackColor = Color.PeachPuff
                Me.FGridLocalize.Item(1, e.RowIndex).Style.BackColor = Color.PeachPuff
                Me.FGridLocalize.Item(2, e.RowIndex).Style.BackColor = Color.PeachPuff
            Else
                Me.FGridLocalize.Item(0, e.RowIndex).Style.BackColor = Color.White
                Me.FGridLocalize.Item(1, e.RowIndex).Style.BackColor = Color.White
                Me.FGridLocalize.Item(2, e.RowIndex).Style.BackColor = Color.White
            End If
        End If
    End Sub
    Private Sub FGridLocalize_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FGridLocalize.SelectionChanged
        If mIndexCellGrid(Me.FGridLocalize) Then
            mAutoEdit = True
            mActualRow = mGridRowIndex
            ' Because mAutoEdit is True here, Text_Detail_TextChanged neither writes the text back
            ' nor marks the form edited.
            Me.Text_Detail.Text = CStr(Me.FGridLocalize.Item(1, mGridRowIndex).Value)
            mAutoEdit = False
        End If
    End Sub
    Private Sub Text_Detail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_Detail.TextChanged
        If Not mAutoEdit Then
            ' Line breaks become spaces before storing; setting the cell raises CellValueChanged,
            ' which recolours the row.
            Me.FGridLocalize.Item(1, mActualRow).Value = ReplacedString(Me.Text_Detail.Text, vbNewLine, " ")
            mUseEdit = True
        End If
    End Sub
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If mfSaveLocalization(True) Then
            Me.Close()
        Else
            MsgBox(Lng("LOC00009") & "!" & vbNewLine & Lng("LOC00010") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
        End If
    End Sub
    Private Sub Button_New_Click(sender As Object, e As EventArgs) Handles Button_New.Click
        If mUseEdit Then
            If MsgBox(Lng("EDR00056") & "!" & vbNewLine & Lng("SET00073") & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' Raising mAutoEdit stops the cleared Text_Detail from overwriting the current row; the
        ' loop still raises CellValueChanged, so every row turns PeachPuff.
        mAutoEdit = True
        Me.Text_Detail.Text = ""
        Me.Text_Name.Text = ""
        Me.Combo_Language.SelectedIndex = -1
        For i As Integer = 0 To (Me.FGridLocalize.RowCount - 1)
            Me.FGridLocalize.Item(1, i).Value = Me.FGridLocalize.Item(2, i).Value
        Next
        Me.Text_Name.Focus()
        mAutoEdit = False
    End Sub
    Private Sub CheckBox_Localize_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Localize.CheckedChanged
        ' Checked hides rows whose translation is White, meaning it already differs from the
        ' reference; cells never recoloured keep their default colour and are left alone.
        If Me.CheckBox_Localize.Checked Then
            For i As Integer = 0 To (Me.FGridLocalize.RowCount - 1)
                If Me.FGridLocalize.Item(1, i).Style.BackColor = Color.White Then Me.FGridLocalize.Rows(i).Visible = False
            Next
        Else
            For i As Integer = 0 To (Me.FGridLocalize.RowCount - 1)
                If Me.FGridLocalize.Item(1, i).Style.BackColor = Color.White Then Me.FGridLocalize.Rows(i).Visible = True
            Next
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
    Public Function mfSaveLocalization(Optional mShoWMessagebox As Boolean = True) As Boolean
        Dim text As String = ""
        Dim mSkupina As String = ""

        If Not Me.Combo_Language.Text = "" Then
            If Not Me.Text_Name.Text = "" Then
                text = (Me.Text_Name.Text & vbNewLine)
            End If
            For i As Integer = 0 To (Me.FGridLocalize.RowCount - 1)
                ' A header from mCategoryLanguage is written whenever the upper-cased three-letter
                ' ID prefix differs from the previous row's; IDs GLO00007, GLO00008, ERR00011 give
                ' header, two entries, header, one entry. Since mSkupina starts empty, the first
                ' row gets a header unless its ID is empty.
                If UCase(Strings.Left(CStr(Me.FGridLocalize.Item(0, i).Value), 3)) <> mSkupina Then
                    text = text & vbNewLine & mCategoryLanguage(UCase(Strings.Left(CStr(Me.FGridLocalize.Item(0, i).Value), 3))) & vbNewLine
                End If
                mSkupina = UCase(Strings.Left(CStr(Me.FGridLocalize.Item(0, i).Value), 3))
                ' Each entry is [ID] text, with CRLF turned into #ENTER# so it stays on one line.
                text = text & "[" & Me.FGridLocalize.Item(0, i).Value & "] " & ReplacedString(CStr(Me.FGridLocalize.Item(1, i).Value), vbCrLf, "#ENTER#") & vbNewLine
            Next
            ' Overwrites any existing file for that language, then NacteniLanguages is called on
            ' FSettings.
            My.Computer.FileSystem.WriteAllText(App.Path & "\Language\" & (Me.Combo_Language.Text & ".lng"), text, False, EncodeUTF8)
            If mShoWMessagebox Then MsgBox(Lng("LOC00011") & ".", MsgBoxStyle.Information, Lng("ERR00015"))
            mUseEdit = False
            FSettings.NacteniLanguages()
            Return True
        Else
            MsgBox(Lng("LOC00007") & "!", MsgBoxStyle.Critical, Lng("ERR00011"))
        End If
        ' False comes only from an empty language name; a failing write throws instead.
        Return False
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Saves without the confirmation box and hands the file to the default mail client; the
        ' form closes even if sending fails, and no discard prompt appears because the save
        ' cleared mUseEdit.
        If mfSaveLocalization(False) Then
            If Not SendDefaultEmailClient("translations@localization.example", "Soubor lokalizace - " & Me.Text_Name.Text, "", App.Path & "\Language\" & (Me.Combo_Language.Text & ".lng")) Then MsgBox(Lng("SET00056") & "!", MsgBoxStyle.Critical, Lng("ERR00011"))
            Me.Close()
        Else
            MsgBox(Lng("LOC00009") & "!" & vbNewLine & Lng("LOC00010") & ".", MsgBoxStyle.Critical, Lng("ERR00011"))
        End If
    End Sub
End Class
