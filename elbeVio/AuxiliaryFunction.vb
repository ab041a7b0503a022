' Localizes Windows Forms control captions through TagLng, runs OLE DB queries and statements, and
' uses them to save a recipe held in TmpDataRecipe or a dining menu held in CashMenu. SubLokal
' walks a control tree recursively and hands the controls it reaches to LocalizeControl, which
' keeps each caption's case pattern. The three *_Access query functions each open their own
' connection and return the first cell, the first column, or a field-by-row grid. SaveRecipe and
' SaveMenu check whether the id already exists to choose UPDATE or INSERT, and write the parent
' row through ExecuteSQL. They then mark the child rows with RTEMP = 'DEL', rewrite the rows still
' present, and delete or unmark the marked rows depending on whether every child statement
' returned "OK".
Option Explicit On

Module AuxiliaryFunction

	''' <summary>
	''' Replaces a caption with the result of TagLng(tag, current text). Buttons, labels, link
	''' labels, check boxes, group boxes and radio buttons are handled only when their Tag is
	''' non-empty, and keep their old case pattern. Tab pages, tool strip items and their dropdown
	''' items pass their own Tag. DataGridView and ListView columns pass their current header text
	''' as the key. Controls of any other type are left unchanged.
	''' </summary>
	Sub LocalizeControl(ByVal mControl As Control)
		If TypeOf mControl Is Button Or TypeOf mControl Is Label Or TypeOf mControl Is LinkLabel Or TypeOf mControl Is CheckBox Or TypeOf mControl Is GroupBox Or TypeOf mControl Is RadioButton Then
			' Tag is an Object, so this is a late-bound comparison. A Tag of Nothing compares
			' equal to "" and the control is skipped.
			If mControl.Tag <> "" Then
				' The old caption decides the case of the new one. "ok" or "save" (first two
				' characters already lower case) gives the translation a lowered first letter.
				' "SAVE" gives an all upper-case translation. "Save" gives a capitalized first
				' letter. Captions starting with digits, such as "12", or an empty caption also
				' take this first branch, because LCase leaves them unchanged.
				If Left(mControl.Text, 2) = LCase(Left(mControl.Text, 2)) Then
					mControl.Text = TagLng(mControl.Tag, mControl.Text)
					' The empty check is needed because Right with a length of -1 would raise an
					' error on an empty translation.
					If mControl.Text <> "" Then mControl.Text = LCase(Left(mControl.Text, 1)) & Right(mControl.Text, Len(mControl.Text) - 1)
				ElseIf mControl.Text = UCase(mControl.Text) Then
					mControl.Text = TagLng(mControl.Tag, mControl.Text)
					mControl.Text = UCase(mControl.Text)
				Else
					mControl.Text = TagLng(mControl.Tag, mControl.Text)
					If mControl.Text <> "" Then mControl.Text = UCase(Left(mControl.Text, 1)) & Right(mControl.Text, Len(mControl.Text) - 1)
				End If
			End If
		ElseIf TypeOf mControl Is TabControl Then
			' Tab pages are keyed by their own Tag, with no empty-Tag check and no case handling,
			' unlike the plain controls above.
			For I As Integer = 0 To CType(mControl, TabControl).TabPages.Count - 1
				CType(mControl, TabControl).TabPages.Item(I).Text = TagLng(CType(mControl, TabControl).TabPages.Item(I).Tag, CType(mControl, TabControl).TabPages.Item(I).Text)
			Next
		ElseIf TypeOf mControl Is DataGridView Then
			For I As Integer = 0 To CType(mControl, DataGridView).Columns.Count - 1
				' The header text is passed both as the key and as the current text.
				CType(mControl, DataGridView).Columns.Item(I).HeaderText = TagLng(CType(mControl, DataGridView).Columns.Item(I).HeaderText, CType(mControl, DataGridView).Columns.Item(I).HeaderText)
			Next
		ElseIf TypeOf mControl Is ListView Then
			For I As Integer = 0 To CType(mControl, ListView).Columns.Count - 1
				' ListView column headers are keyed by their own text in the same way as the grid
				' columns.
				CType(mControl, ListView).Columns(I).Text = TagLng(CType(mControl, ListView).Columns(I).Text, CType(mControl, ListView).Columns(I).Text)
			Next
		ElseIf TypeOf mControl Is ToolStrip Then
			' Three levels are visited: top-level items, the items of each
			' ToolStripDropDownButton, and the subitems of each ToolStripMenuItem found inside
			' them. Deeper levels and the dropdowns of other item types are not reached.
			For I As Integer = 0 To CType(mControl, ToolStrip).Items.Count - 1
				CType(mControl, ToolStrip).Items(I).Text = TagLng(CType(mControl, ToolStrip).Items(I).Tag, CType(mControl, ToolStrip).Items(I).Text)
				If TypeOf CType(mControl, ToolStrip).Items(I) Is ToolStripDropDownButton Then
					For J As Integer = 0 To CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems.Count - 1
						CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J).Text = TagLng(CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J).Tag, CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J).Text)
						If TypeOf CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J) Is ToolStripMenuItem Then
							For K As Integer = 0 To CType(CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J), ToolStripMenuItem).DropDownItems.Count - 1
								CType(CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J), ToolStripMenuItem).DropDownItems(K).Text = TagLng(CType(CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J), ToolStripMenuItem).DropDownItems(K).Tag, CType(CType(CType(mControl, ToolStrip).Items(I), ToolStripDropDownButton).DropDownItems(J), ToolStripMenuItem).DropDownItems(K).Text)
							Next
						End If
					Next
				End If
			Next
		End If
	End Sub

	''' <summary>
	''' Walks a control tree depth-first. It recurses into both SplitContainer panels and into
	''' GroupBox, Panel and TabControl children, and sends every other control to LocalizeControl. A
	''' TabControl's Controls are its TabPages, and TabPage derives from Panel, so each page takes
	''' the Panel branch and its children are recursed. The page captions are set afterwards by
	''' LocalizeControl.
	''' </summary>
	Sub SubLokal(ByVal mControl As Control)
		If TypeOf mControl Is SplitContainer Then
			For I As Integer = 0 To CType(mControl, SplitContainer).Panel1.Controls.Count - 1
				SubLokal(CType(mControl, SplitContainer).Panel1.Controls(I))
			Next
			For I As Integer = 0 To CType(mControl, SplitContainer).Panel2.Controls.Count - 1
				SubLokal(CType(mControl, SplitContainer).Panel2.Controls(I))
			Next
		ElseIf TypeOf mControl Is GroupBox Then
			' Group boxes get their caption straight from TagLng, without the case handling that
			' LocalizeControl applies, and then their children are recursed.
			If mControl.Tag <> "" Then mControl.Text = TagLng(mControl.Tag, mControl.Text)
			For I As Integer = 0 To mControl.Controls.Count - 1
				SubLokal(mControl.Controls(I))
			Next
		ElseIf TypeOf mControl Is Panel Then
			For I As Integer = 0 To CType(mControl, Panel).Controls.Count - 1
				SubLokal(CType(mControl, Panel).Controls(I))
			Next
		ElseIf TypeOf mControl Is TabControl Then
			For I As Integer = 0 To CType(mControl, TabControl).Controls.Count - 1
				SubLokal(CType(mControl, TabControl).Controls(I))
			Next
			LocalizeControl(CType(mControl, TabControl))
		ElseIf TypeOf mControl Is ContextMenuStrip Then
			For I As Integer = 0 To CType(mControl, ContextMenuStrip).Items.Count - 1
				SubLokal(CType(mControl, ContextMenuStrip).Items(I).Container)
			Next
		Else
			LocalizeControl(mControl)
		End If
	End Sub

	''' <summary>
	''' Returns the first column of the first row as text, "" when there are no rows, and "ERROR"
	''' when building the command or filling the DataSet throws. An empty mDatabaze falls back to
	''' ConnString. The value is passed through ReplacedString with "¯" and "'" as arguments before
	''' it is returned.
	''' </summary>
	Function SelectSQL_Access(ByVal mSQLText As String, Optional ByVal mDatabaze As String = "") As String

		Dim OleDbDataSet As New OleDb.OleDbDataAdapter
		Dim Result As String
		Dim SQL_ As String
		Dim dt As DataSet
		Dim oleda As OleDb.OleDbDataAdapter
		Dim oleconn As OleDb.OleDbConnection

		If mDatabaze = "" Then mDatabaze = ConnString

		SQL_ = mSQLText
		Result = ""

		oleconn = New OleDb.OleDbConnection(mDatabaze)
		' The connection is opened before the Try, so a bad connection string or an unreachable
		' database raises to the caller instead of producing "ERROR".
		oleconn.Open()

		dt = New DataSet

		oleda = New OleDb.OleDbDataAdapter

		Try

			oleda.SelectCommand = New OleDb.OleDbCommand(SQL_, oleconn)
			oleda.Fill(dt)
			' Tables(0) exists after Fill only if the command returned a result set. A statement
			' without one makes this index throw, and the Catch answers "ERROR".
			If dt.Tables(0).Rows.Count > 0 Then
				Result = ReplacedString(dt.Tables(0).Rows(0).Item(0).ToString, "¯", "'")
			Else
				Result = ""
			End If

			dt.Dispose()
			oleda.Dispose()
			oleconn.Close()
			OleDbDataSet.Dispose()

		Catch
			' Inside a Catch block, Err reflects the caught exception, so this test holds for any
			' failure.
			If Err.Number <> 0 Then
				Result = "ERROR"
				Err.Clear()
			End If
			dt.Dispose()
			oleda.Dispose()
			oleconn.Close()
			OleDbDataSet.Dispose()
		End Try

		Return Result

	End Function

	''' <summary>
	''' Returns the first column of every row as a string array, in row order. No rows gives a
	''' one-element array holding "". Any failure sets element 0 to "ERROR". Here the connection is
	''' opened inside the Try, so connection failures also end as "ERROR".
	''' </summary>
	Function SelectSQLArray_Access(ByVal mSQLText As String, Optional ByVal mDatabaze As String = "") As String()

		Dim OleDbDataSet As New OleDb.OleDbDataAdapter
		Dim Result() As String
		Dim SQL_ As String
		Dim dt As DataSet
		Dim oleda As OleDb.OleDbDataAdapter
		Dim oleconn As OleDb.OleDbConnection

		If mDatabaze = "" Then mDatabaze = ConnString

		ReDim Result(0)
		Result(0) = ""

		SQL_ = mSQLText

		Try

			oleconn = New OleDb.OleDbConnection(mDatabaze)
			oleconn.Open()

			dt = New DataSet

			oleda = New OleDb.OleDbDataAdapter

			oleda.SelectCommand = New OleDb.OleDbCommand(SQL_, oleconn)
			oleda.Fill(dt)

			If dt.Tables(0).Rows.Count > 0 Then
				For I As Integer = 0 To dt.Tables(0).Rows.Count - 1
					' The array grows by one element per row. Three rows leave Result(0..2).
					ReDim Preserve Result(I)
					Result(I) = ReplacedString(dt.Tables(0).Rows(I).Item(0).ToString, "¯", "'")
				Next
			Else
			End If

			dt.Dispose()
			oleda.Dispose()
			oleconn.Close()
			OleDbDataSet.Dispose()

		Catch
			If Err.Number <> 0 Then
				Result(0) = "ERROR"
				Err.Clear()
			End If
		End Try

		Return Result

	End Function

	''' <summary>
	''' Reads every row into a two-dimensional array indexed (field, row), because ReDim Preserve
	''' can resize only the last dimension. A query with 2 fields and 3 rows gives Result(0..1,
	''' 0..2). With no rows, the single row slot Result(FieldCount-1, 0) stays Nothing. There is no
	''' Try, so connection and query errors propagate to the caller.
	''' </summary>
	Function SelectSQLArrayExpanded_Access(ByVal mSQLSelect As String, Optional ByVal mDatabaze As String = "") As String(,)

		Dim Result(,) As String
		Dim i, k As Integer
		Dim inttmp As Integer
		Dim SQLReader As OleDb.OleDbDataReader
		Dim sqlcom As OleDb.OleDbCommand
		Dim sqlconn As OleDb.OleDbConnection

		If mDatabaze = "" Then mDatabaze = ConnString

		' A missing trailing semicolon is appended: "SELECT a FROM t" becomes "SELECT a FROM t;".
		If Right(mSQLSelect, 1) <> ";" Then mSQLSelect = mSQLSelect & ";"

		sqlconn = New OleDb.OleDbConnection(mDatabaze)
		sqlconn.Open()

		sqlcom = New OleDb.OleDbCommand(mSQLSelect, sqlconn)
		SQLReader = sqlcom.ExecuteReader

		' i starts at -1, so the first Read makes it 0 and row 0 reuses the slot created by the
		' first ReDim.
		i = -1
		ReDim Result(SQLReader.FieldCount - 1, 0)
		inttmp = SQLReader.FieldCount - 1

		While SQLReader.Read
			i = i + 1
			ReDim Preserve Result(SQLReader.FieldCount - 1, i)
			For k = 0 To inttmp
				Result(k, i) = SQLReader(k).ToString
			Next
		End While

		sqlconn.Close()
		SQLReader = Nothing

		Return Result

	End Function

	''' <summary>
	''' Runs a statement through ExecuteSQLStmt, or through ExecuteSQLStmt2 when mSecondDatabaze is
	''' True, and returns that helper's result. The shown callers treat exactly "OK" as success. An
	''' exception yields "ERROR " followed by the message, a new line and the statement, so the
	''' failing SQL appears in the message boxes of SaveRecipe and SaveMenu.
	''' </summary>
	Function ExecuteSQL(ByVal mSQLText As String, Optional ByVal mSecondDatabaze As Boolean = False) As String
		ExecuteSQL = "OK"
		Try
			If mSecondDatabaze = True Then
				ExecuteSQL = ExecuteSQLStmt2(mSQLText, False)
			Else
				ExecuteSQL = ExecuteSQLStmt(mSQLText, False)
			End If
		Catch
			If Err.Number <> 0 Then
				ExecuteSQL = "ERROR " & Err.Description & vbNewLine & mSQLText
				Err.Clear()
			End If
		End Try
	End Function

	''' <summary>
	''' Saves TmpDataRecipe. It chooses INSERT or UPDATE, works out the stored picture names, and
	''' writes the Recipe row, then the categories, tags, picture files and ingredient rows. It
	''' returns "OK" only when the recipe row and every ingredient statement succeed. It returns the
	''' text "False" when the recipe row fails, because False is assigned to a String result, and
	''' "ERR" in the other shown cases. Ids generated here are written back into TmpDataRecipe and
	''' its ingredients even when the save fails. An exception is logged with its stack trace and
	''' leaves whatever value the function held at that moment.
	''' </summary>
	Function SaveRecipe() As String

		Dim SQLText As String
		Dim SQLResult As String
		Dim CheckAdd As Boolean
		Dim PictureFileSuck(,) As String
		Dim PictureFileSuckAllName(,) As String
		Dim DeletePicture As String
		Dim DeletePictureAuthor As String
		Dim IngredientNameSuck() As String
		Dim CaptionIngredients As Integer
		Dim SaveTestInt As Integer

		SaveRecipe = "ERR"

		Try

			'Ulozeni receptu
			If TmpDataRecipe.Id <> "" Then
				' CheckAdd is True (INSERT) when the id is empty or no Recipe row has it. An id
				' that is set but missing from the table is therefore inserted under that same id.
				SQLResult = SelectSQL("SELECT rID FROM Recipe WHERE rID=" & SaveField(TmpDataRecipe.Id, 0))
				If SQLResult = "" Then CheckAdd = True Else CheckAdd = False
			Else
				CheckAdd = True
			End If

			'Pokud je receptID mojedelam dosud neulozene, jinak se dosavadni prepise
			If TmpDataRecipe.Id = "" Then TmpDataRecipe.Id = GenerCislo()

			'##############################################################################################################
			'OBRAZKY
			'##############################################################################################################

			'RECEPT
			ReDim PictureFileSuckAllName(1, 1)
			' Column 0 of PictureFileSuckAllName is the main picture and column 1 the author
			' picture. Row 0 holds a source path to copy, and stays empty when nothing is copied.
			' Row 1 holds the file name stored in the database. A value with no backslash (nor the
			' system's path separator), or one already inside the Main folder, is treated as stored
			' and passed to mFileSuck. Any other path is copied under the recipe id plus ".jpg".
			If InStr(Replace(TmpDataRecipe.Picture, IO.Path.DirectorySeparatorChar, "\"), "\") = 0 _
			Or Left(Replace(TmpDataRecipe.Picture, IO.Path.DirectorySeparatorChar, "\"), Len(App.PicturesPath & "\Main\")) = App.PicturesPath & "\Main\" _
			Then
				PictureFileSuckAllName(0, 0) = ""
				PictureFileSuckAllName(1, 0) = mFileSuck(TmpDataRecipe.Picture)
			Else
				' A newly picked main picture is kept as the copy source and is stored under the
				' recipe id. For example, id 123 gives Main\123.jpg.
				PictureFileSuckAllName(0, 0) = TmpDataRecipe.Picture
				PictureFileSuckAllName(1, 0) = TmpDataRecipe.Id & ".jpg"
			End If

			'RECEPT AUTOR
			If InStr(Replace(TmpDataRecipe.PictureAuthor, IO.Path.DirectorySeparatorChar, "\"), "\") = 0 _
			Or Left(Replace(TmpDataRecipe.PictureAuthor, IO.Path.DirectorySeparatorChar, "\"), Len(App.PicturesPath & "\Author\")) = App.PicturesPath & "\Author\" _
			Then
				PictureFileSuckAllName(0, 1) = ""
				PictureFileSuckAllName(1, 1) = mFileSuck(TmpDataRecipe.PictureAuthor)
			Else
				' The author picture follows the same rule against the Author folder. It also
				' takes the recipe id as its name, which cannot clash with the main picture
				' because it sits in another folder.
				PictureFileSuckAllName(0, 1) = TmpDataRecipe.PictureAuthor
				PictureFileSuckAllName(1, 1) = TmpDataRecipe.Id & ".jpg"
			End If

			'POSTUPY
			SaveTestInt = 0
			' PictureFileSuck has one column per procedure step: row 0 is the copy source and row
			' 1 the stored name. Steps without a picture leave both cells Nothing.
			ReDim PictureFileSuck(1, 0)
			For SaveTestInt = 0 To UBound(TmpDataRecipe.Procedures)
				ReDim Preserve PictureFileSuck(1, SaveTestInt)
				If TmpDataRecipe.Procedures(SaveTestInt).Picture <> "" Then
					If InStr(Replace(TmpDataRecipe.Procedures(SaveTestInt).Picture, IO.Path.DirectorySeparatorChar, "\"), "\") = 0 _
					Or Left(Replace(TmpDataRecipe.Procedures(SaveTestInt).Picture, IO.Path.DirectorySeparatorChar, "\"), Len(App.PicturesPath & "\Procedure\")) = App.PicturesPath & "\Procedure\" _
					Then
						PictureFileSuck(0, SaveTestInt) = ""
						PictureFileSuck(1, SaveTestInt) = mFileSuck(TmpDataRecipe.Procedures(SaveTestInt).Picture)
					Else
						PictureFileSuck(0, SaveTestInt) = TmpDataRecipe.Procedures(SaveTestInt).Picture
						' Step pictures get a fresh GenerCislo name rather than the recipe id,
						' because several steps can each carry a picture.
						PictureFileSuck(1, SaveTestInt) = GenerCislo() & ".jpg"
						'pokud je jako postup prirazen jeste neulozeny postup, tak se musi odkazovat, na jakej obrazek se vlastne bude ukladat, proto se TmpDataRecipe.Procedure_Temp upravi
						TmpDataRecipe.Procedure_Temp = ReplacedString(TmpDataRecipe.Procedure_Temp, TmpDataRecipe.Procedures(SaveTestInt).Picture, PictureFileSuck(1, SaveTestInt))
					End If
				End If
			Next

			'##############################################################################################################

			If Not App.EKAdmin Then
				' Outside admin mode, an online recipe is always flagged for sending, a new recipe
				' is flagged as not sending, and an existing local recipe keeps its current
				' IsSending value.
				If TmpDataRecipe.IsOnlineRecipe Then
					TmpDataRecipe.IsSending = True
				ElseIf Not CheckAdd Then
				Else
					TmpDataRecipe.IsSending = False
				End If
			End If

			If Not CheckAdd Then

				'ULOZENI OBRAZKU
				DeletePicture = SelectSQL("SELECT rPicture FROM Recipe WHERE rID=" & SaveField(TmpDataRecipe.Id, 0))
				' The old main picture file is removed only when it is non-empty, differs from the
				' new stored name, and no other recipe references it. If two recipes share a.jpg,
				' the file stays when one of them switches to another picture.
				If DeletePicture <> "" And DeletePicture <> PictureFileSuckAllName(1, 0) _
				And CInt(SelectSQL("SELECT count(*) FROM Recipe WHERE (NOT rID in (" & SaveField(TmpDataRecipe.Id, 0) & ")) AND rPicture =" & SaveField(DeletePicture, 0))) = 0 Then
					mRemoveFile(App.PicturesPath & "\Main\" & DeletePicture)
				End If

				DeletePictureAuthor = SelectSQL("SELECT rPictureAuthor FROM Recipe WHERE rID=" & SaveField(TmpDataRecipe.Id, 0))
				' The same rule applies to the old author picture in the Author folder.
				If DeletePictureAuthor <> "" And DeletePictureAuthor <> PictureFileSuckAllName(1, 1) _
				And CInt(SelectSQL("SELECT count(*) FROM Recipe WHERE (NOT rID in (" & SaveField(TmpDataRecipe.Id, 0) & ")) AND rPictureAuthor =" & SaveField(DeletePictureAuthor, 0))) = 0 Then
					mRemoveFile(App.PicturesPath & "\Author\" & DeletePictureAuthor)
				End If

				' The update forces rStatus to 1, while a new row gets 0. The second SaveField
				' argument groups the values: 0 for strings, 1 for numbers, 2 for CStr of Booleans
				' and 3 for Date_. RISMEDIAINCLUDE is True when either a picture or a video is
				' set.
				SQLText = "UPDATE Recipe SET rName=" & SaveField(TmpDataRecipe.Name, 0) _
				 & ", rStatus=1" _
				 & ", rBodyCount=" & SaveField(CStr(TmpDataRecipe.BodyCount), 1) _
				 & ", rUnit=" & SaveField(TmpDataRecipe.Unit, 0) _
				 & ", rNoConversion=" & SaveField(CStr(TmpDataRecipe.IsNoConversion), 2) _
				 & ", rRating=" & SaveField(CStr(TmpDataRecipe.Rating), 1) _
				 & ", rTime=" & SaveField(CStr(TmpDataRecipe.Time), 1) _
				 & ", rDifficulty=" & SaveField(CStr(TmpDataRecipe.Difficulty), 1) _
				 & ", rVerifing=" & SaveField(CStr(TmpDataRecipe.IsVerifing), 2) _
				 & ", rCheck=" & SaveField(CStr(TmpDataRecipe.IsCheck), 2) _
				 & ", rIsErrorRecipe=" & SaveField(CStr(TmpDataRecipe.IsErrorRecipe), 2) _
				 & ", rPicture=" & SaveField(PictureFileSuckAllName(1, 0), 0) _
				 & ", rNote=" & SaveField(TmpDataRecipe.Note, 0) _
				 & ", rFavourite=" & SaveField(CStr(TmpDataRecipe.Favourite), 2) _
				 & ", rIsBio=" & SaveField(CStr(TmpDataRecipe.IsBIO), 2) _
				 & ", rDate=" & SaveField(TmpDataRecipe.Date_, 3) _
				 & ", rActualNet=" & SaveField(CStr(TmpDataRecipe.IsActualNet), 2) _
				 & ", rCountry_ID=" & SaveField(TmpDataRecipe.Country, 1) _
				 & ", rUserItem1_ID=" & SaveField(CStr(mConvertUserFieldToInt(TmpDataRecipe.UserItem1, 1)), 1) _
				 & ", rUserItem2_ID=" & SaveField(CStr(mConvertUserFieldToInt(TmpDataRecipe.UserItem2, 2)), 1) _
				 & ", rUserItem3_ID=" & SaveField(CStr(mConvertUserFieldToInt(TmpDataRecipe.UserItem3, 3)), 1) _
				 & ", rIsOnlineRecipe=" & SaveField(CStr(TmpDataRecipe.IsOnlineRecipe), 2) _
				 & ", rSearchText=" & SaveField(TmpDataRecipe.SearchText, 0) _
				 & ", rAuthor=" & SaveField(TmpDataRecipe.Author, 0) _
				 & ", rPictureAuthor=" & SaveField(PictureFileSuckAllName(1, 1), 0) _
				 & ", rWww=" & SaveField(TmpDataRecipe.WWW, 0) _
				 & ", rSubCategory_ID=" & SaveField(TmpDataRecipe.SubCategory, 1) _
				 & ", rLanguage=" & SaveField(TmpDataRecipe.Language, 0) _
				 & ", rProcedure=" & SaveField(TmpDataRecipe.Procedure_Temp, 0) _
				 & ", rVideo=" & SaveField(TmpDataRecipe.Video, 0) _
				 & ", rSending=" & SaveField(CStr(TmpDataRecipe.IsSending), 2) _
				 & ", rEnergyValue=" & SaveField(CStr(TmpDataRecipe.EnergyValue), 1) _
				 & ", RPROTEIN=" & SaveField(CStr(TmpDataRecipe.Protein), 1) _
				 & ", RCARBOHYDRATE=" & SaveField(CStr(TmpDataRecipe.Carbohydrate), 1) _
				 & ", RFATS=" & SaveField(CStr(TmpDataRecipe.Fats), 1) _
				 & ", RISMEDIAINCLUDE=" & SaveField(CStr(TmpDataRecipe.Picture <> "" Or TmpDataRecipe.Video <> ""), 2)
				If App.EKAdmin Then
					' In admin mode, a recipe whose RADMINSTATUS reads "1" gets status 3 in the
					' same update. DeletePicture is only reused here to hold that value.
					DeletePicture = SelectSQL("SELECT RADMINSTATUS FROM RECIPE WHERE RID = " & SaveField(TmpDataRecipe.Id, 0))
					If DeletePicture = "1" Then
						SQLText = SQLText & ", RADMINSTATUS=3"
					End If
				End If
				SQLText = SQLText & " WHERE rID=" & SaveField(TmpDataRecipe.Id, 0)
			Else
				' A new row records App.Ekucharka_ID as owner. The stored picture names come from
				' row 1 of PictureFileSuckAllName, worked out above.
				SQLText = "INSERT INTO Recipe (rID, rName, rStatus, rOwner_ID, rBodyCount, rUnit, rNoConversion, rRating" _
				 & ", rTime, rDifficulty, rVerifing, rCheck, rSending, rIsErrorRecipe, rPicture, rNote, rFavourite, rIsBio, rDate, rActualNet, rCountry_ID" _
				 & ", rUserItem1_ID, rUserItem2_ID, rUserItem3_ID, rIsOnlineRecipe, rSearchText, rAuthor, rPictureAuthor" _
				 & ", rWww, rSubCategory_ID, rLanguage, rProcedure, rVideo, rEnergyValue, RPROTEIN, RCARBOHYDRATE, RFATS, rIsMediaInclude) VALUES (" _
				 & SaveField(TmpDataRecipe.Id, 0) _
				 & "," & SaveField(TmpDataRecipe.Name, 0) _
				 & "," & SaveField("0", 1) _
				 & "," & SaveField(App.Ekucharka_ID, 0) _
				 & "," & SaveField(CStr(TmpDataRecipe.BodyCount), 1) _
				 & "," & SaveField(TmpDataRecipe.Unit, 0) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsNoConversion), 2) _
				 & "," & SaveField(CStr(TmpDataRecipe.Rating), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.Time), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.Difficulty), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsVerifing), 2) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsCheck), 2) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsSending), 2) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsErrorRecipe), 2) _
				 & "," & SaveField(PictureFileSuckAllName(1, 0), 0) _
				 & "," & SaveField(TmpDataRecipe.Note, 0) _
				 & "," & SaveField(CStr(TmpDataRecipe.Favourite), 2) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsBIO), 2) _
				 & "," & SaveField(TmpDataRecipe.Date_, 3) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsActualNet), 2) _
				 & "," & SaveField(TmpDataRecipe.Country, 1) _
				 & "," & SaveField(CStr(mConvertUserFieldToInt(TmpDataRecipe.UserItem1, 1)), 1) _
				 & "," & SaveField(CStr(mConvertUserFieldToInt(TmpDataRecipe.UserItem2, 2)), 1) _
				 & "," & SaveField(CStr(mConvertUserFieldToInt(TmpDataRecipe.UserItem3, 3)), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.IsOnlineRecipe), 2) _
				 & "," & SaveField(TmpDataRecipe.SearchText, 0) _
				 & "," & SaveField(TmpDataRecipe.Author, 0) _
				 & "," & SaveField(PictureFileSuckAllName(1, 1), 0) _
				 & "," & SaveField(TmpDataRecipe.WWW, 0) _
				 & "," & SaveField(TmpDataRecipe.SubCategory, 1) _
				 & "," & SaveField(TmpDataRecipe.Language, 0) _
				 & "," & SaveField(TmpDataRecipe.Procedure_Temp, 0) _
				 & "," & SaveField(TmpDataRecipe.Video, 0) _
				 & "," & SaveField(CStr(TmpDataRecipe.EnergyValue), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.Protein), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.Carbohydrate), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.Fats), 1) _
				 & "," & SaveField(CStr(TmpDataRecipe.Picture <> "" Or TmpDataRecipe.Video <> ""), 2) _
				 & ")"
			End If

			SQLResult = ExecuteSQL(SQLText)

			' If the Recipe row fails, nothing else is written: categories, tags, pictures and
			' ingredients are all skipped, and the user sees the SQL error text.
			If SQLResult <> "OK" Then
				SaveRecipe = False
				MsgBox(Lng("EDR00042") & "!" & vbNewLine & Lng("EDR00043") & "." & vbNewLine & vbNewLine & SQLResult, _
						MsgBoxStyle.Critical, Lng("ERR00012"))
			Else

				'Zapisu vazbu Recept - Kategorie
				Call CategoryActualize(TmpDataRecipe.Id, Split(TmpDataRecipe.Category, ","))

				'Zapisuji zajmovy koniky
				Call TagsActualize(TmpDataRecipe.Id, TmpDataRecipe.TagList)

				'Ulozeni obrazku na disk + ulozeni jmen obrazku do databaze
				If PictureFileSuckAllName(0, 0) <> "" Then
					' mSetIsSendingPicture is called before the file is written, with the target
					' path and CheckAdd. Only main and ingredient pictures go through it; author
					' and step pictures do not.
					mSetIsSendingPicture(PictureFileSuckAllName(0, 0), App.PicturesPath & "\Main\" & PictureFileSuckAllName(1, 0), TmpDataRecipe.Id, CheckAdd)
					' The last SaveImage argument is 350 for main, step and ingredient pictures
					' and 150 for author pictures.
					SaveImage(PictureFileSuckAllName(0, 0), App.PicturesPath & "\Main\" & PictureFileSuckAllName(1, 0), 350)
				End If
				If PictureFileSuckAllName(0, 1) <> "" Then
					SaveImage(PictureFileSuckAllName(0, 1), App.PicturesPath & "\Author\" & PictureFileSuckAllName(1, 1), 150)
				End If
				' Only columns with a non-empty source are written, that is, steps whose picture
				' was newly picked.
				For SaveTestInt = 0 To UBound(PictureFileSuck, 2)
					If PictureFileSuck(0, SaveTestInt) <> "" Then
						SaveImage(PictureFileSuck(0, SaveTestInt), App.PicturesPath & "\Procedure\" & PictureFileSuck(1, SaveTestInt), 350)
					End If
				Next

				' From here on, PictureFileSuckAllName(0, 0) holds the current ingredient's source
				' picture. SaveTestInt counts the saved ingredients, starting from -1.
				ReDim IngredientNameSuck(0)
				CaptionIngredients = -1
				SaveTestInt = -1
				ReDim PictureFileSuckAllName(1, 0)

				'Oznacim vsechny ingredience jako tmp=DEL, ty ktere nezboudou se prepisou nejakou hodnotou a po dobehnuti cyklu se smazou
				ExecuteSQL("UPDATE Ingredients SET RTEMP = 'DEL' WHERE RRECIPE_ID = " & SaveField(TmpDataRecipe.Id, 0))

				'Ukladani ingredience
				For a As Integer = 0 To UBound(TmpDataRecipe.Ingredients_)

					'Jen slozky kde bylo neco vyplneno
					If Not (TmpDataRecipe.Ingredients_(a).Text = "" And Not TmpDataRecipe.Ingredients_(a).IsTitle And TmpDataRecipe.Ingredients_(a).Quantity = "" And TmpDataRecipe.Ingredients_(a).Picture = "" And TmpDataRecipe.Ingredients_(a).Unit = "") Then

						'Poradove cislo prvku -> do databaze
						SaveTestInt = SaveTestInt + 1

						'Pokud uz je a cislo v databazi existujici, neni nutne mu delat nove
						If TmpDataRecipe.Ingredients_(a).id = "" Then TmpDataRecipe.Ingredients_(a).id = GenerCislo()

						PictureFileSuckAllName(0, 0) = TmpDataRecipe.Ingredients_(a).Picture

						' The source is cleared when the picture has no backslash or already lies
						' in the Ingredient folder, so only newly picked files are copied. An
						' empty picture has no backslash, so it is cleared too.
						If InStr(Replace(PictureFileSuckAllName(0, 0), IO.Path.DirectorySeparatorChar, "\"), "\") = 0 _
						Or Left(Replace(PictureFileSuckAllName(0, 0), IO.Path.DirectorySeparatorChar, "\"), Len(App.PicturesPath & "\Ingredient\")) = App.PicturesPath & "\Ingredient\" _
						Then PictureFileSuckAllName(0, 0) = ""

						' A newly picked file is named after the ingredient id, so id 77 gives
						' 77.jpg, and the row stores that name.
						If PictureFileSuckAllName(0, 0) <> "" Then
							'Musim vymyslet nazev obrazku
							TmpDataRecipe.Ingredients_(a).Picture = TmpDataRecipe.Ingredients_(a).id & ".jpg"
						End If

						' rList is SaveTestInt + 1, so saved ingredients are numbered 1, 2, 3 with
						' blank entries skipped. If entry 1 of three is blank, entries 0 and 2 get
						' 1 and 2. An existing id is updated with rTemp set to NULL, which spares
						' it from the final delete; a new id is inserted without rTemp in the
						' column list.
						If SelectSQL("SELECT count(*) FROM Ingredients WHERE rID=" & SaveField(TmpDataRecipe.Ingredients_(a).id, 0)) <> "0" Then
							'Existujici prvek, update
							SQLText = "UPDATE Ingredients SET rRecipe_ID=" & SaveField(TmpDataRecipe.Id, 0) _
							 & ", rList=" & SaveField(CStr(SaveTestInt + 1), 1) _
							 & ", rCaption=" & SaveField(TmpDataRecipe.Ingredients_(a).Text, 0) _
							 & ", rQuantity=" & SaveField(TmpDataRecipe.Ingredients_(a).Quantity, 1) _
							 & ", rUnit=" & SaveField(TmpDataRecipe.Ingredients_(a).Unit, 0) _
							 & ", rIsTitle=" & SaveField(CStr(TmpDataRecipe.Ingredients_(a).IsTitle), 2) _
							 & ", rPicture=" & SaveField(TmpDataRecipe.Ingredients_(a).Picture, 0) _
							 & ", rNote=" & SaveField(TmpDataRecipe.Ingredients_(a).Note, 0) _
							 & ", rTemp = NULL" _
							 & " WHERE rID=" & SaveField(TmpDataRecipe.Ingredients_(a).id, 0)
						Else
							'Novej prvek, create
							SQLText = "INSERT INTO Ingredients (rID, rRecipe_ID, rList, rCaption, rQuantity, rUnit, rIsTitle, rPicture, rNote) VALUES (" _
							 & SaveField(TmpDataRecipe.Ingredients_(a).id, 0) _
							 & "," & SaveField(TmpDataRecipe.Id, 0) _
							 & "," & SaveField(CStr(SaveTestInt + 1), 1) _
							 & "," & SaveField(TmpDataRecipe.Ingredients_(a).Text, 0) _
							 & "," & SaveField(TmpDataRecipe.Ingredients_(a).Quantity, 1) _
							 & "," & SaveField(TmpDataRecipe.Ingredients_(a).Unit, 0) _
							 & "," & SaveField(CStr(TmpDataRecipe.Ingredients_(a).IsTitle), 2) _
							 & "," & SaveField(TmpDataRecipe.Ingredients_(a).Picture, 0) _
							 & "," & SaveField(TmpDataRecipe.Ingredients_(a).Note, 0) _
							 & ")"
						End If

						' When an ingredient statement fails, the loop stops at once. The
						' recipe row, categories, tags and pictures written earlier stay in place.
						SQLResult = ExecuteSQL(SQLText)
						If SQLResult <> "OK" Then
							' This False is replaced by "ERR" in the cleanup branch below, because
							' SQLResult is no longer "OK".
							SaveRecipe = False
							Exit For
						End If

						'Ulozeni obrazku pro vazbu vazbu Ingredience -> Obrazek
						If PictureFileSuckAllName(0, 0) <> "" Then
							' An ingredient picture is copied only after its row was written, so
							' the ingredient whose statement failed gets no file.
							mSetIsSendingPicture(PictureFileSuckAllName(0, 0), App.PicturesPath & "\Ingredient\" & TmpDataRecipe.Ingredients_(a).Picture, TmpDataRecipe.Id, CheckAdd)
							SaveImage(PictureFileSuckAllName(0, 0), App.PicturesPath & "\Ingredient\" & TmpDataRecipe.Ingredients_(a).Picture, 350)
						End If

					End If
				Next

				' On success, every row still marked 'DEL' was not part of this save and is
				' deleted. On failure, the other rows of the recipe are deleted and the marks are
				' cleared, so the marked rows stay.
				If SQLResult = "OK" Then
					'ok
					ExecuteSQL("DELETE FROM Ingredients WHERE rRecipe_ID = " & SaveField(TmpDataRecipe.Id, 0) & " AND RTEMP = 'DEL'")
					SaveRecipe = "OK"
				Else
					'err
					ExecuteSQL("DELETE FROM Ingredients WHERE rRecipe_ID = " & SaveField(TmpDataRecipe.Id, 0) & " AND RTEMP <> 'DEL'")
					ExecuteSQL("UPDATE Ingredients SET RTEMP = NULL WHERE rRecipe_ID = " & SaveField(TmpDataRecipe.Id, 0))
					SaveRecipe = "ERR"
					MsgBox(Lng("EDR00044") & "!" & vbNewLine & Lng("EDR00043") & "." & vbNewLine & vbNewLine & SQLResult, _
							MsgBoxStyle.Critical, Lng("ERR00012"))
				End If

			End If

		Catch ex As Exception
			' The exception text and stack trace are logged; no message box is shown on this path.
			WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
		End Try

	End Function

	''' <summary>
	''' Saves CashMenu the way SaveRecipe saves a recipe: INSERT or UPDATE of the DININGMENU row,
	''' categories and tags with the extra True argument, then the DININGMENUROWS entries with the
	''' same RTEMP 'DEL' mark and sweep. No pictures are handled. It returns "OK" on full success,
	''' the text "False" when a statement fails, and "ERR" after a logged exception.
	''' </summary>
	Function SaveMenu() As String

		Dim SQLText As String
		Dim SQLResult As String
		Dim IDChecking As String
		Dim MenuID As String
		Dim CheckAdd As Boolean

		SaveMenu = "ERR"
		Try

			'Ulozeni menu
			If CashMenu.Id <> "" Then
				' CheckAdd is True (INSERT) when the menu id is empty or no DININGMENU row has it.
				IDChecking = SelectSQL("SELECT rID FROM DININGMENU WHERE rID=" & SaveField(CashMenu.Id, 0))
				If IDChecking = "" Then CheckAdd = True Else CheckAdd = False
			Else
				CheckAdd = True
			End If

			'###############################################################################################
			'###############################################################################################

			'Pokud je recept ID mojedelam dosud neulozeny, jinak se dosavadni prepise
			If CashMenu.Id = "" Then
				CashMenu.Id = GenerCislo()
			End If
			MenuID = CashMenu.Id

			' Outside admin mode, a new menu is marked as not sending and an existing menu keeps
			' its IsSending value.
			If Not App.EKAdmin Then
				If Not CheckAdd Then
				Else
					CashMenu.IsSending = False
				End If
			End If

			If Not CheckAdd Then
				SQLText = "UPDATE DININGMENU SET rName=" & SaveField(CashMenu.Name, 0) _
				 & ", rStatus=1" _
				 & ", rRating=" & SaveField(CStr(CashMenu.Rating), 1) _
				 & ", rTime=" & SaveField(CStr(CashMenu.Time), 1) _
				 & ", rDifficulty=" & SaveField(CStr(CashMenu.Difficulty), 1) _
				 & ", rVerifing=" & SaveField(CStr(CashMenu.IsVerifing), 2) _
				 & ", rCheck=" & SaveField(CStr(CashMenu.IsCheck), 2) _
				 & ", rNote=" & SaveField(CashMenu.Note, 0) _
				 & ", rFavourite=" & SaveField(CStr(CashMenu.Favourite), 2) _
				 & ", rDate=" & SaveField(CashMenu.Date_, 3) _
				 & ", rUserItem1_ID=" & SaveField(CStr(mConvertUserFieldToInt(CashMenu.UserItem1, 1)), 1) _
				 & ", rUserItem2_ID=" & SaveField(CStr(mConvertUserFieldToInt(CashMenu.UserItem2, 2)), 1) _
				 & ", rUserItem3_ID=" & SaveField(CStr(mConvertUserFieldToInt(CashMenu.UserItem3, 3)), 1) _
				 & ", rSubCategory_ID=" & SaveField(CashMenu.SubCategory, 1) _
				 & ", rSending=" & SaveField(CStr(CashMenu.IsSending), 2) _
				 & ", rEnergyValue=" & SaveField(CStr(CashMenu.EnergyValue), 1) _
				 & ", RPROTEIN=" & SaveField(CStr(CashMenu.Protein), 1) _
				 & ", RCARBOHYDRATE=" & SaveField(CStr(CashMenu.Carbohydrate), 1) _
				 & ", RFATS=" & SaveField(CStr(CashMenu.Fats), 1) _
				 & " WHERE rID=" & SaveField(CashMenu.Id, 0)
			Else
				SQLText = "INSERT INTO DININGMENU (rID, rName, rStatus, rOwner_ID" _
				 & ", rRating, rTime, rDifficulty, rVerifing, rCheck, rSending" _
				 & ", rNote, rFavourite, rDate" _
				 & ", rUserItem1_ID, rUserItem2_ID, rUserItem3_ID, rSubCategory_ID" _
				 & ", rEnergyValue, RPROTEIN, RCARBOHYDRATE, RFATS) VALUES (" _
				 & SaveField(CashMenu.Id, 0) _
				 & "," & SaveField(CashMenu.Name, 0) _
				 & "," & SaveField("0", 1) _
				 & "," & SaveField(App.Ekucharka_ID, 0) _
				 & "," & SaveField(CStr(CashMenu.Rating), 1) _
				 & "," & SaveField(CStr(CashMenu.Time), 1) _
				 & "," & SaveField(CStr(CashMenu.Difficulty), 1) _
				 & "," & SaveField(CStr(CashMenu.IsVerifing), 2) _
				 & "," & SaveField(CStr(CashMenu.IsCheck), 2) _
				 & "," & SaveField(CStr(CashMenu.IsSending), 2) _
				 & "," & SaveField(CashMenu.Note, 0) _
				 & "," & SaveField(CStr(CashMenu.Favourite), 2) _
				 & "," & SaveField(CashMenu.Date_, 3) _
				 & "," & SaveField(CStr(mConvertUserFieldToInt(CashMenu.UserItem1, 1)), 1) _
				 & "," & SaveField(CStr(mConvertUserFieldToInt(CashMenu.UserItem2, 2)), 1) _
				 & "," & SaveField(CStr(mConvertUserFieldToInt(CashMenu.UserItem3, 3)), 1) _
				 & "," & SaveField(CashMenu.SubCategory, 1) _
				 & "," & SaveField(CStr(CashMenu.EnergyValue), 1) _
				 & "," & SaveField(CStr(CashMenu.Protein), 1) _
				 & "," & SaveField(CStr(CashMenu.Carbohydrate), 1) _
				 & "," & SaveField(CStr(CashMenu.Fats), 1) _
				 & ")"
			End If

			SQLResult = ExecuteSQL(SQLText)
			If SQLResult <> "OK" Then
				SaveMenu = False
				MsgBox(Lng("EDM00018") & "!" & vbNewLine & Lng("EDR00043") & "." & vbNewLine & vbNewLine & SQLResult, _
						MsgBoxStyle.Critical, Lng("ERR00012"))
			Else

				'Zapisu vazbu Menu - Kategorie
				Call CategoryActualize(CashMenu.Id, Split(CashMenu.Category, ","), True)

				'Zapisuji zajmovy koniky
				Call TagsActualize(CashMenu.Id, CashMenu.TagList, True)

				'Ulozi do DININGMENUROWS daneho menu, prislusnych receptu a to postupne ...
				Dim xObjects(0) As String
				Dim CurrentString As Integer = -1
				' TmpIntIndex counts only the entries that have a RecipeID, so rList runs 1, 2, 3
				' with no gaps for the empty entries skipped.
				Dim TmpIntIndex As Integer = 0

				'Oznacim vsechny recepty v menu jako tmp=DEL, ty ktere nezboudou se prepisou nejakou hodnotou a po dobehnuti cyklu se smazou
				ExecuteSQL("UPDATE DININGMENUROWS SET RTEMP = 'DEL' WHERE RPARENT_ID = " & SaveField(CashMenu.Id, 0))

				For xI As Integer = 0 To UBound(CashMenu.Recipes)
					' Entries without a RecipeID are not written, so their old rows keep the 'DEL'
					' mark and are deleted when the save succeeds.
					If CashMenu.Recipes(xI).RecipeID <> "" Then

						TmpIntIndex = TmpIntIndex + 1

						' ...,kdyz v rid zaznamu je "empty" nelze ho nasledne smazat z menu
						If CashMenu.Recipes(xI).Id = "" Then CashMenu.Recipes(xI).Id = GenerCislo()

						' The update also rewrites rParent_ID, so a row id that belongs to another
						' menu is moved to this one.
						If SelectSQL("SELECT count(*) FROM DININGMENUROWS WHERE rID = " & SaveField(CashMenu.Recipes(xI).Id, 0)) <> "0" Then
							SQLText = "UPDATE DININGMENUROWS SET rRecipe_ID = " & SaveField(CashMenu.Recipes(xI).RecipeID, 0) & ", rID = " & SaveField(CashMenu.Recipes(xI).Id, 0) & ", rList = " & TmpIntIndex & ", rParent_ID = " & SaveField(CashMenu.Id, 0) & ", rTemp = NULL WHERE rID = " & SaveField(CashMenu.Recipes(xI).Id, 0)
							SQLResult = ExecuteSQL(SQLText)
						Else
							' TmpIntIndex is concatenated as a plain number rather than passed
							' through SaveField.
							SQLText = "INSERT INTO DININGMENUROWS (rRecipe_ID, rID, rList, rParent_ID) VALUES (" & SaveField(CashMenu.Recipes(xI).RecipeID, 0) & ", " & SaveField(CashMenu.Recipes(xI).Id, 0) & ", " & TmpIntIndex & ", " & SaveField(CashMenu.Id, 0) & ")"
							SQLResult = ExecuteSQL(SQLText)
						End If

						' The first failing row stops the loop, and SQLResult carries its error
						' text into the message below.
						If SQLResult <> "OK" Then Exit For

					End If
				Next

				' If no entry has a RecipeID, SQLResult still holds the "OK" from the menu row, so
				' all old rows of the menu are deleted.
				If SQLResult = "OK" Then
					ExecuteSQL("DELETE FROM DININGMENUROWS WHERE RPARENT_ID = " & SaveField(CashMenu.Id, 0) & " AND RTEMP = 'DEL'")
					SaveMenu = "OK"
				Else
					ExecuteSQL("DELETE FROM DININGMENUROWS WHERE RPARENT_ID = " & SaveField(CashMenu.Id, 0) & " AND RTEMP <> 'DEL'")
					ExecuteSQL("UPDATE DININGMENUROWS SET RTEMP = NULL WHERE RPARENT_ID = " & SaveField(CashMenu.Id, 0))
					SaveMenu = False
					MsgBox(Lng("EDM00018") & "!" & vbNewLine & vbNewLine & SQLResult, MsgBoxStyle.Critical, Lng("ERR00012"))
				End If

			End If

		Catch ex As Exception
			' "ERR" is set explicitly because the exception can come after SaveMenu had already
			' become "False".
			SaveMenu = "ERR"
			WriteErrorLog(ex.Message & vbNewLine & vbNewLine & ex.StackTrace)
		End Try
	End Function

End Module
