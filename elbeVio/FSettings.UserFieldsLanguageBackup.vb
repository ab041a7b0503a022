' These settings-form handlers toggle a user-field pack, reorder and edit user fields shown in a
' tree, and fill the language, internet and import-option controls. They also open a localization
' editor and run backup, restore and cleanup actions on the database. Most handlers share the same
' helpers: UlozNastaveni/NactiNastaveni for settings, Firebird.SelectSQL/ExecuteSQL for the
' database and Lng for localized text. Reordering swaps the rPositions values of two sibling rows
' and then rebuilds the tree with LoadTreeviewUserFields, so tree order always comes from the
' database. Backup stages copies in a temp folder, zips it and copies the archive to the chosen
' file. Restore closes the connection, replaces the database file and restarts.
Imports System.Drawing.Text
Imports FirebirdSql.Data.FirebirdClient

Partial Public Class FSettings
    Inherits System.Windows.Forms.Form

#Region "Nastaveni_-_Nastaveni_Userfieldu_-_Strana_0"
	''' <summary>
	''' The setting key uses the one-based pack number: with the second pack selected (index 1), the
	''' key is "eUserFieldDefVisible2" and it gets "1" when checked or "0" when unchecked.
	''' </summary>
	Private Sub CheckBox_UseUserFieldPack_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_UseUserFieldPack.CheckedChanged
        ' With no pack selected the index is -1, so the checkbox can change without anything being
        ' saved.
        If ComboBox_UserFieldPack.SelectedIndex >= 0 Then
            If CheckBox_UseUserFieldPack.Checked = True Then
                ' Aplikovat nove usefieldu
                GlobalProcedurs.UlozNastaveni("eUserFieldDefVisible" & ComboBox_UserFieldPack.SelectedIndex + 1, "1")
            Else
                ' Vratit puvodni userfieldu
                GlobalProcedurs.UlozNastaveni("eUserFieldDefVisible" & ComboBox_UserFieldPack.SelectedIndex + 1, "0")
            End If
        End If
    End Sub
#End Region

    ''' <summary> Načti grid s favoritními WWW </summary>
	Public Sub LoadFavouriteGrid()
		' SelectSQLArray returns one string per row, already sorted alphabetically by the query,
		' and the loop walks it from 0 to UBound.
		Dim rSQL() As String
		Dim i As Integer
		' The list is cleared first, so calling this again reloads it instead of appending
		' duplicates.
		FListWWWFavorite.Items.Clear()
		rSQL = Firebird.SelectSQLArray("SELECT rWww FROM Www ORDER BY rWww ASC")
		For i = 0 To UBound(rSQL)
			FListWWWFavorite.Items.Add(rSQL(i))
		Next
	End Sub

#Region "Nastaveni_-_Nastaveni_Userfieldu_-_Strana_1"

	Private Sub Cancel_Button_Click_2(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
		' The form closes only on a Yes answer; any other answer leaves it open.
		If MsgBox(Lng("EDR00055") & "?" & vbNewLine & Lng("EDR00056") & ".", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.Yes Then
			Me.Close()
		End If
	End Sub

  ''' <summary>
  ''' Moves the selected user field one place up among its siblings by exchanging its stored
  ''' position with the previous sibling's. Index &gt; 0 guarantees that PrevNode exists.
  ''' </summary>
  Private Sub Button_UP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_UP.Click
	  If TreeView_UserFields.SelectedNode Is Nothing = False Then
		  If TreeView_UserFields.SelectedNode.Index > 0 Then
        Dim rLevel As Integer = TreeView_UserFields.SelectedNode.Level
			  Dim ctrl1, ctrl2 As TreeNode
			  Dim rPositions(3) As String
			  ctrl1 = TreeView_UserFields.SelectedNode.PrevNode
			  ctrl2 = TreeView_UserFields.SelectedNode
			  ' Both positions are read before either update, so the second UPDATE still uses the
			  ' original value. Example: previous node at 3 and selected node at 5 become selected
			  ' 3 and previous 5.
			  rPositions(1) = Firebird.SelectSQL("SELECT rPositions FROM UserFields WHERE rID = " & SaveField(ctrl1.Name, 1))
			  rPositions(3) = Firebird.SelectSQL("SELECT rPositions FROM UserFields WHERE rID = " & SaveField(ctrl2.Name, 1))
			  ExecuteSQL("UPDATE UserFields SET rPositions = " & SaveField(rPositions(1), 1) & " WHERE rID = " & ctrl2.Name, False)
			  ExecuteSQL("UPDATE UserFields SET rPositions = " & SaveField(rPositions(3), 1) & " WHERE rID = " & ctrl1.Name, False)
        ' The tree is rebuilt from the database for the current pack, so the swap shows up only
        ' after this reload and every node object is replaced.
        LoadTreeviewUserFields(ComboBox_UserFieldPack.SelectedIndex)
		  End If
	  End If
	End Sub

	Private Sub TreeView_UserFields_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TreeView_UserFields.AfterSelect
	End Sub

	''' <summary>
	''' Mirror of the up move: the selected field exchanges its stored position with the next
	''' sibling's, and a NextNode must exist.
	''' </summary>
	Private Sub Button_Down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Down.Click
	  If TreeView_UserFields.SelectedNode Is Nothing = False Then
		  If (TreeView_UserFields.SelectedNode.NextNode Is Nothing) = False Then
        Dim rLevel As Integer
			  Dim rWhere As Integer = 0
			  Dim rPositions(3) As String
			  Dim rID As String
			  rLevel = TreeView_UserFields.SelectedNode.Level
			  Dim ctrl1, ctrl2 As TreeNode
			  ctrl1 = TreeView_UserFields.SelectedNode.NextNode
			  ' The next node's Name (its rID) is kept as a string because the reload below
			  ' replaces every node object.
			  rID = TreeView_UserFields.SelectedNode.NextNode.Name
			  ctrl2 = TreeView_UserFields.SelectedNode
			  ' As in the up move, both positions are read before the two updates, which keeps the
			  ' exchange symmetric.
			  rPositions(1) = Firebird.SelectSQL("SELECT rPositions FROM UserFields WHERE rID = " & SaveField(ctrl1.Name, 1))
			  rPositions(3) = Firebird.SelectSQL("SELECT rPositions FROM UserFields WHERE rID = " & SaveField(ctrl2.Name, 1))
			  ExecuteSQL("UPDATE UserFields SET rPositions = " & SaveField(rPositions(1), 1) & " WHERE rID = " & ctrl2.Name, False)
			  ExecuteSQL("UPDATE UserFields SET rPositions = " & SaveField(rPositions(3), 1) & " WHERE rID = " & ctrl1.Name, False)
        LoadTreeviewUserFields(ComboBox_UserFieldPack.SelectedIndex)
			  Dim rFind() As TreeNode
			  ' Find with True searches every tree level for nodes whose Name equals the kept ID.
			  rFind = TreeView_UserFields.Nodes.Find(rID, True)

		  End If
	  End If
  End Sub

	''' <summary>
	''' Opens the field editor for the selected node. The node's Name carries the rID, as the SQL
	''' elsewhere in this form uses it, and its Text carries the displayed name.
	''' </summary>
	Private Sub TreeView_UserFields_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TreeView_UserFields.DoubleClick
		With FEditField
			.Text_Name.Text = TreeView_UserFields.SelectedNode.Text
			' Top-level nodes have no Parent, so their owner name is left empty.
			If TreeView_UserFields.SelectedNode.Parent Is Nothing = False Then
				.TextOwnerName.Text = TreeView_UserFields.SelectedNode.Parent.Text
			Else
				.TextOwnerName.Text = ""
			End If
			.TextID.Text = TreeView_UserFields.SelectedNode.Name
			' Unchecked marks the dialog as editing an existing field rather than creating one;
			' ShowDialog blocks until the editor closes.
			.Check_IsNew.CheckState = CheckState.Unchecked
			.ShowDialog()
		End With
	End Sub

#End Region

#Region "Nastaveni_-_Nastaveni_internetu"
	Public Sub NacteniNastaveniInternet()
		Dim i As Integer
		Text_ConnectionInternet.Items.Clear()
		' Three entries come from keys built by appending 3, 4 and 5 to "SET0008", giving
		' "SET00083" through "SET00085", in that order.
		For i = 0 To 2
			Text_ConnectionInternet.Items.Add(Lng("SET0008" & CStr(i + 3)))
		Next
	End Sub
#End Region

#Region "Nastaveni_-_Jazyk"
	''' <summary>
	''' Lists every .lng file in the application's Language folder and sets the combo's text to the
	''' current language.
	''' </summary>
	Public Sub NacteniLanguages()
		Dim i As Integer
		Dim selID As Integer = 0
		Dim x() As String
		Dim rFileName As String = ""
		Dim rRealFileName As String = ""
		x = System.IO.Directory.GetFiles(Main.App.Path & "\Language")
		Combo_Language.Items.Clear()
		For i = 0 To UBound(x)
			' The extension test lowercases the last four characters, so "Czech.LNG" is accepted
			' as well as "czech.lng".
			If LCase(Strings.Right(x(i), 4)) = ".lng" Then
				rRealFileName = mFileSuck(x(i))
				' The shown name is compared with Main.App.Language, so both must use the same
				' form for the match to hold.
				rFileName = RemoveLastSeparator(rRealFileName, ".lng")
				Combo_Language.Items.Add(rFileName)
				If rFileName = Main.App.Language Then
					selID = i
				End If
			End If
		Next
		' The selection is made by text, so the current language name appears even when no listed
		' file matches it.
		Combo_Language.Text = Main.App.Language
	End Sub

  Public Sub NacteniImportItems()
    ' Each box is checked only when its stored setting converts to 1. A missing setting falls back
    ' to "0" and stays unchecked, and any other value such as "2" also stays unchecked.
    CheckBox1.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Rating", "0")))
    CheckBox2.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Dificulty", "0")))
    CheckBox3.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Country", "0")))
    CheckBox4.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Bio", "0")))
    CheckBox5.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Subcategory", "0")))
    CheckBox6.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Language", "0")))
    CheckBox7.Checked = (1 = mCInt(NactiNastaveni("eImportItem_UserItem1", "0")))
    CheckBox8.Checked = (1 = mCInt(NactiNastaveni("eImportItem_UserItem2", "0")))
    CheckBox9.Checked = (1 = mCInt(NactiNastaveni("eImportItem_UserItem3", "0")))
    CheckBox10.Checked = (1 = mCInt(NactiNastaveni("eImportItem_Tag", "0")))
    ' A user field with no name, or one switched off, gets a numbered placeholder label, such as
    ' the localized text followed by "1" inside square brackets.
    If Main.App.UserFieldDefName1 = "" Or Main.App.UserFieldDefVisible1 = False Then
      CheckBox7.Text = "[" & Lng("SET00091") & "1]"
    Else
      CheckBox7.Text = Main.App.UserFieldDefName1
    End If
    If Main.App.UserFieldDefName2 = "" Or Main.App.UserFieldDefVisible2 = False Then
      CheckBox8.Text = "[" & Lng("SET00091") & "2]"
    Else
      CheckBox8.Text = Main.App.UserFieldDefName2
    End If
    If Main.App.UserFieldDefName3 = "" Or Main.App.UserFieldDefVisible3 = False Then
      CheckBox9.Text = "[" & Lng("SET00091") & "3]"
    Else
      CheckBox9.Text = Main.App.UserFieldDefName3
    End If
    ' A disabled box is also unchecked, so an invisible user field is never left selected for
    ' import.
    CheckBox7.Enabled = Main.App.UserFieldDefVisible1
    If Main.App.UserFieldDefVisible1 = False Then CheckBox7.Checked = False
    CheckBox8.Enabled = Main.App.UserFieldDefVisible2
    If Main.App.UserFieldDefVisible2 = False Then CheckBox8.Checked = False
    CheckBox9.Enabled = Main.App.UserFieldDefVisible3
    If Main.App.UserFieldDefVisible3 = False Then CheckBox9.Checked = False
  End Sub

  ''' <summary>
  ''' Fills the localization grid with one row per key found in czech.lng. Each row holds the key,
  ''' its text from the chosen language (slot 1) and its text from czech (slot 2).
  ''' </summary>
  Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
		Dim i As Integer
		Dim rFileNameFrom, rFileNameTo As String
		Dim rFilels() As String
		Dim j As Integer = 0
		If Combo_Language.Text <> "" Then
			InitializeLanguage(Combo_Language.Text, 1)
			InitializeLanguage("czech", 2)
			rFileNameTo = My.Computer.FileSystem.ReadAllText(Main.App.Path & "\Language\" & Combo_Language.Text & ".lng", EncodeWin)
			' The first line of the chosen file becomes the name. For "Deutsch" + CRLF, InStr
			' finds the CR at 8 and Left keeps "Deutsch" plus the CR. Trim leaves the CR in place,
			' which is why the next line removes it. A file with no newline gives InStr 0 and an
			' empty name.
			rFileNameTo = Trim(Strings.Left(rFileNameTo, InStr(rFileNameTo, vbNewLine)))
			rFileNameTo = ReplacedString(rFileNameTo, vbCr, "")
			rFileNameFrom = My.Computer.FileSystem.ReadAllText(Main.App.Path & "\Language\czech.lng", EncodeWin)
			' The czech file is the master list of keys, so keys found only in the chosen language
			' do not appear in the grid.
			rFilels = Split(rFileNameFrom, vbNewLine)
			With FLocalizeApp
				.FGridLocalize.Rows.Clear()
				.Text_Name.Text = rFileNameTo
				NacteniJazyku(.Combo_Language, False, False)
				.Combo_Language.Text = Combo_Language.Text
				For i = 0 To UBound(rFilels)
					' Key lines start with "[" and contain "]". For "[GLO00007]" the bracket is at
					' 10, and Mid(…, 2, 8) yields "GLO00007".
					If Strings.Left(rFilels(i), 1) = "[" And InStr(rFilels(i), "]") <> 0 Then
						'Zapsani obsahu
						.FGridLocalize.Rows.Add()
						.FGridLocalize.Item(0, j).Value = Mid(rFilels(i), 2, InStr(rFilels(i), "]") - 2)
						.FGridLocalize.Item(1, j).Value = Lng2(.FGridLocalize.Item(0, j).Value)
						.FGridLocalize.Item(2, j).Value = Lng3(.FGridLocalize.Item(0, j).Value)
						' j counts only grid rows, separately from i, because non-key lines are
						' skipped.
						j = j + 1
					End If
				Next
				.ShowDialog()
			End With
		End If
  End Sub

  Private Sub Combo_Language_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Combo_Language.SelectedIndexChanged
    ' Changing the language reloads the templates right away.
    InitializeTemplates()
  End Sub

#End Region

#Region "Nastaveni_-_Protnut_aplikace"
	''' <summary>
	''' Builds a backup archive. The full path stages the database, registry values, error log and
	''' several folders under Temp\~2, then zips them. In admin mode it only copies NK_data.dnk to
	''' the chosen file.
	''' </summary>
	Private Sub LinkLabel2_LinkClicked_1(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
		Dim rTemp1 As String = ""
		Dim i As Double = 0
		Dim rFiles() As String
		With SaveFileDialog
			' The three temp folders are emptied first, so files left from an earlier run are not
			' packed into this archive.
			ClearDirectory(Main.App.PathApplicationData & "\Temp\~2\")
			ClearDirectory(Main.App.PathApplicationData & "\Temp\~3\")
			ClearDirectory(Main.App.PathApplicationData & "\Temp\~1\")
			' The suggested name is today's date plus a number from FindFreeFileNumber for the
			' Backup folder, with the .ecb extension.
			.FileName = Format(Now, "yyyy-MM-dd") & FindFreeFileNumber(Main.App.PathApplicationData & "\Data\Backup\" & Format(Now, "yyyy-MM-dd"), ".ecb") & ".ecb"
			.InitialDirectory = Main.App.PathApplicationData & "\Data\Backup\"
			.Title = Lng("SET00078")
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				If .FileName <> "" Then
					If Main.App.EKAdmin = False Then
						FInfo.FProgress.Value = 0
						FInfo.Show()
						FInfo.FProgress.Maximum = 1
						InfoRepainted(0)
            FInfo.FInfoText.Text = Lng("SET00062") & " - databáze receptů a nastavení..."
						FInfo.Refresh()
						System.IO.File.Copy(Main.App.DBPath, Main.App.PathApplicationData & "\Temp\~2\data.dnk", True)
						InfoRepainted(1)

						'Kopirovaní registru
						InfoRepainted(0)
            FInfo.FInfoText.Text = Lng("SET00062") & " - registr..."
						FInfo.Refresh()
            rTemp1 = ""
            ' Stored settings are written as name=value lines, followed by OS version, bitness and
            ' processor count, into register.reg in the staging folder.
            rTemp1 = rTemp1 & "Language=" & GetRegistryValue("Language", "") & vbNewLine
            rTemp1 = rTemp1 & "WindowHeight=" & GetRegistryValue("WindowHeight", "") & vbNewLine
            rTemp1 = rTemp1 & "WindowLeft=" & GetRegistryValue("WindowLeft", "") & vbNewLine
            rTemp1 = rTemp1 & "WindowState=" & GetRegistryValue("WindowState", "") & vbNewLine
            rTemp1 = rTemp1 & "WindowTop=" & GetRegistryValue("WindowTop", "") & vbNewLine
            rTemp1 = rTemp1 & "WindowWidth=" & GetRegistryValue("WindowWidth", "") & vbNewLine
						rTemp1 = rTemp1 & "OS=" & Environment.OSVersion.ToString & vbNewLine
						rTemp1 = rTemp1 & "64BitOS=" & Environment.Is64BitOperatingSystem.ToString & vbNewLine
						rTemp1 = rTemp1 & "ProcesorCount=" & Environment.ProcessorCount.ToString
						My.Computer.FileSystem.WriteAllText(Main.App.PathApplicationData & "\Temp\~2\register.reg", rTemp1, False, EncodeWin)
            ' The error log is copied only when it exists, so a missing log does not stop the
            ' backup.
            If System.IO.File.Exists(Main.App.PathApplicationData & "\errorlog.log") Then System.IO.File.Copy(Main.App.PathApplicationData & "\errorlog.log", Main.App.PathApplicationData & "\Temp\~2\errorlog.log", True)
						InfoRepainted(1)

            FInfo.FInfoText.Text = Lng("SET00062") & " - " & LCase(Lng("SET00067")) & "..."
						FInfo.Refresh()
						InfoRepainted(0)
            Functions.CreateAdresar(Main.App.PathApplicationData & "\Temp\~2\Main\")
						' Each picture folder is copied flat into a folder of the same name in
						' staging, with the target name taken from mFileSuck of the source path.
						rFiles = System.IO.Directory.GetFiles(Main.App.PicturesPath & "\Main\")
						' An empty folder gives UBound -1, so the copy loop does not run and the
						' progress maximum comes from mCIntPlus of -1.
						FInfo.FProgress.Maximum = Functions.mCIntPlus(UBound(rFiles))
						For i = 0 To UBound(rFiles)
							InfoRepainted(i)
							System.IO.File.Copy(rFiles(i), Main.App.PathApplicationData & "\Temp\~2\Main\" & mFileSuck(rFiles(i)), True)
						Next
            FInfo.FInfoText.Text = Lng("SET00062") & " - " & LCase(Lng("SET00068")) & "..."
						FInfo.Refresh()
						InfoRepainted(0)
            Functions.CreateAdresar(Main.App.PathApplicationData & "\Temp\~2\Author\")
						rFiles = System.IO.Directory.GetFiles(Main.App.PicturesPath & "\Author\")
						FInfo.FProgress.Maximum = Functions.mCIntPlus(UBound(rFiles))
						For i = 0 To UBound(rFiles)
							InfoRepainted(i)
							System.IO.File.Copy(rFiles(i), Main.App.PathApplicationData & "\Temp\~2\Author\" & mFileSuck(rFiles(i)), True)
						Next
            FInfo.FInfoText.Text = Lng("SET00062") & " - " & LCase(Lng("SET00069")) & "..."
						FInfo.Refresh()
						InfoRepainted(0)
            Functions.CreateAdresar(Main.App.PathApplicationData & "\Temp\~2\Ingredient\")
						rFiles = System.IO.Directory.GetFiles(Main.App.PicturesPath & "\Ingredient\")
						FInfo.FProgress.Maximum = Functions.mCIntPlus(UBound(rFiles))
						For i = 0 To UBound(rFiles)
							InfoRepainted(i)
							System.IO.File.Copy(rFiles(i), Main.App.PathApplicationData & "\Temp\~2\Ingredient\" & mFileSuck(rFiles(i)), True)
						Next
            FInfo.FInfoText.Text = Lng("SET00062") & " - adresář NewRecipes..."
						FInfo.Refresh()
						InfoRepainted(0)
            Functions.CreateAdresar(Main.App.PathApplicationData & "\Temp\~2\NewRecipes\")
            rFiles = System.IO.Directory.GetFiles(Main.App.PathApplicationData & "\NewRecipes\")
            FInfo.FProgress.Maximum = Functions.mCIntPlus(UBound(rFiles))
            For i = 0 To UBound(rFiles)
              InfoRepainted(i)
              System.IO.File.Copy(rFiles(i), Main.App.PathApplicationData & "\Temp\~2\NewRecipes\" & mFileSuck(rFiles(i)), True)
            Next
            InfoRepainted(0)
            InfoRepainted(6)
            FInfo.FInfoText.Text = Lng("SET00062") & " - adresář SendRecipes..."
            FInfo.Refresh()
            Functions.CreateAdresar(Main.App.PathApplicationData & "\Temp\~2\SendRecipes\")
            rFiles = System.IO.Directory.GetFiles(Main.App.PathApplicationData & "\SendRecipes\")
            FInfo.FProgress.Maximum = Functions.mCIntPlus(UBound(rFiles))
            For i = 0 To UBound(rFiles)
              InfoRepainted(i)
              System.IO.File.Copy(rFiles(i), Main.App.PathApplicationData & "\Temp\~2\SendRecipes\" & mFileSuck(rFiles(i)), True)
            Next
            InfoRepainted(0)
						'Komprese do ZIP archivu
            FInfo.FProgress.Maximum = 2
            rTemp1 = ""
            FInfo.FInfoText.Text = Lng("SET00062") & " - komprimace zálohy..."
            FInfo.Refresh()
						' eZipFile returns the archive path, and an empty result means nothing is
						' copied to the chosen file.
						rTemp1 = eZipFile(Main.App.PathApplicationData & "\Temp\~2\", mFileSuck(.FileName), True)
						InfoRepainted(1)
						If rTemp1 <> "" Then
							System.IO.File.Copy(rTemp1, .FileName, True)
							InfoRepainted(2)
						End If
						FInfo.Hide()
					Else
						System.IO.File.Copy(Main.App.Path & "\NK_data.dnk", .FileName, True)
					End If
					' The success message is shown only when the target file exists after the
					' copy.
					If System.IO.File.Exists(.FileName) Then MsgBox(Lng("SET00079") & " ('" & .FileName & ")", MsgBoxStyle.Information, Lng("ERR00015"))
				End If
			End If
		End With
    End Sub

#End Region

#Region "Nastaveni_-_Spravovat_databazi_-_Zalohovat_a_Obnovit"
	''' <summary>
	''' Replaces the database with a chosen .dnk file after a critical Yes/No confirmation, then
	''' restarts the application.
	''' </summary>
	Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
		Dim rFileFrom As String
		OpenFileDialog.InitialDirectory = Environment.CurrentDirectory
		OpenFileDialog.Title = Lng("SET00099")
		OpenFileDialog.Filter = LCase(Lng("SET00100")) & " (*.dnk)|*.dnk"
		OpenFileDialog.InitialDirectory = Main.App.PathApplicationData & "\Data\Backup\"
		OpenFileDialog.FileName = ""
		OpenFileDialog.FilterIndex = 1
		If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
			rFileFrom = OpenFileDialog.FileName
			If OpenFileDialog.FileName <> "" Then
				' Only files ending in .dnk, in any letter case, are accepted, whatever the dialog
				' returned.
				If LCase(Strings.Right(OpenFileDialog.FileName, 4)) = ".dnk" Then
					If MsgBox(Lng("SET00101") & "!" & vbNewLine & Lng("SET00102") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Lng("GLO00007")) = MsgBoxResult.Yes Then
						MsgBox(Lng("SET00103") & ".", MsgBoxStyle.Information, Lng("GLO00015"))
						' The connection is closed before the delete and copy so the database file
						' can be removed and replaced.
						Firebird.CloseSQLConnection()
						If System.IO.File.Exists(Main.App.DBPath) Then System.IO.File.Delete(Main.App.DBPath)
            System.IO.File.Copy(OpenFileDialog.FileName, Main.App.DBPath)
            ' A restart makes the application open the replaced database file.
            mRestartApplication()
					End If
				End If
			End If
		End If
	End Sub

#End Region

#Region "Nastaveni_-_Kalendar_-_Naramovat_vymazat_TODO_polozky"
	Private Sub LinkLabel5_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
		If MsgBox(Lng("SET00076") & " '" & Format(Now, "dd.MM.yyyy") & "' " & LCase(Lng("SET00077")) & "." & vbNewLine & Lng("SET00073") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.Yes Then
			' Rows whose rDate is below today's eDateToInteger value minus one are deleted, so a
			' row stored exactly at that value is kept.
			ExecuteSQL("DELETE FROM Callendar WHERE rDate < " & SaveField(CStr(eDateToInteger(Now) - 1), 1), False)
		End If
	End Sub

	Private Sub LinkLabel6_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
		If MsgBox(Lng("SET00075") & "." & vbNewLine & Lng("SET00073") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Lng("GLO00007")) = MsgBoxResult.Yes Then
			' Every row of DownloadedPacks is removed once the user confirms; there is no filter.
			ExecuteSQL("DELETE FROM DownloadedPacks", False)
		End If
	End Sub

#End Region

End Class
