Imports System
Imports System.IO
Imports System.Management
Imports FirebirdSql.Data.FirebirdClient

Partial Module Functions
#Region "PRIVATE"

#End Region

#Region "PUBLIC"

#Region "--- DataGridView Functions ---"
    ''' <summary>
    ''' Fills the ingredient grid from one of two sources and returns the same grid. By default it
    ''' reads the cached recipe ingredient table; when mImportFromWeb is set it reads the
    ''' Ingredients_ array of the imported HTML recipe. Columns used: 0 id, 1 title flag, 2 row
    ''' icon, 3 quantity, 4 unit, 5 caption, 6 note, 7 picture icon, 8 picture path.
    ''' </summary>
    Public Function LoadIngredientsCombo(mGrid As DataGridView, _
                                         mImageList As ImageList, _
                                         Optional mImportFromWeb As Boolean = False)
        ' Clearing first keeps rows from a previously shown recipe out of the new list.
        mGrid.Rows.Clear()
        If Not mImportFromWeb Then
            If Main.CashRecipeIngredientsDataTable.Rows.Count > 0 Then
                ' All rows are added in one call, so each grid row index matches the data table
                ' row index. That lets mRID act as the row key for both
                ' GetFieldValueIngredientRecipe and FGActualizeNutritionPicture.
                mGrid.Rows.Add(Main.CashRecipeIngredientsDataTable.Rows.Count)
                For mRID = 0 To Main.CashRecipeIngredientsDataTable.Rows.Count - 1
                    mGrid.Item(0, mRID).Value = GetFieldValueIngredientRecipe("RID", mRID, False)
                    mGrid.Item(1, mRID).Value = mCBool(GetFieldValueIngredientRecipe("RISTITLE", mRID, False))
                    ' A stored quantity of exactly "0" becomes empty here, and that later picks
                    ' the null icon instead of the balance icon.
                    mGrid.Item(3, mRID).Value = mGetQuantity(GetFieldValueIngredientRecipe("RQUANTITY", mRID, False))
                    mGrid.Item(4, mRID).Value = GetFieldValueIngredientRecipe("RUNIT", mRID, False)
                    mGrid.Item(5, mRID).Value = GetFieldValueIngredientRecipe("RCAPTION", mRID, False)
                    mGrid.Item(6, mRID).Value = GetFieldValueIngredientRecipe("RNOTE", mRID, False)
                    mGrid.Item(8, mRID).Value = GetFieldValueIngredientRecipe("RPICTURE", mRID, False)
                    ' Picks the row icon. Title rows get the title image. Other rows get the
                    ' balance image when the quantity is non-empty and the null image otherwise.
                    ' For example, stored "0" becomes "", which gives the null icon.
                    If CBool(mGrid.Item(1, mRID).Value) Then
                        mGrid.Item(2, mRID).Value = My.Resources.title
                    Else
                        If mGrid.Item(3, mRID).Value <> "" Then
                            mGrid.Item(2, mRID).Value = My.Resources.balance
                        Else
                            mGrid.Item(2, mRID).Value = My.Resources.null
                        End If
                    End If
                    ' The picture icon appears only when column 8 holds a picture path.
                    If mGrid.Item(8, mRID).Value <> "" Then mGrid.Item(7, mRID).Value = My.Resources.picture Else mGrid.Item(7, mRID).Value = My.Resources.null
                    ' Runs after every cell of row mRID is filled, so the nutrition and picture
                    ' refresh sees the complete row.
                    FEditRecipe.FGActualizeNutritionPicture(mRID)
                Next
            End If
        Else
            ' UBound + 1 is the element count, so an array whose UBound is 0 produces one row.
            mGrid.Rows.Add(UBound(Main.CashRecipeImportHtml.Ingredients_) + 1)
            For mRID = 0 To UBound(Main.CashRecipeImportHtml.Ingredients_)
                mGrid.Item(0, mRID).Value = Main.CashRecipeImportHtml.Ingredients_(mRID).id      'RID
                mGrid.Item(1, mRID).Value = mCBool(Main.CashRecipeImportHtml.Ingredients_(mRID).IsTitle)       'RIsTitle
                mGrid.Item(3, mRID).Value = mGetQuantity(Main.CashRecipeImportHtml.Ingredients_(mRID).Quantity) 'RQuantity
                mGrid.Item(4, mRID).Value = Main.CashRecipeImportHtml.Ingredients_(mRID).Unit
                mGrid.Item(5, mRID).Value = Main.CashRecipeImportHtml.Ingredients_(mRID).Text
                mGrid.Item(6, mRID).Value = Main.CashRecipeImportHtml.Ingredients_(mRID).Note
                mGrid.Item(8, mRID).Value = Main.CashRecipeImportHtml.Ingredients_(mRID).Picture
                If CBool(mGrid.Item(1, mRID).Value) Then
                    mGrid.Item(2, mRID).Value = My.Resources.title
                Else
                    If mGrid.Item(3, mRID).Value <> "" Then
                        mGrid.Item(2, mRID).Value = My.Resources.balance
                    Else
                        mGrid.Item(2, mRID).Value = My.Resources.null
                    End If
                End If
                If mGrid.Item(8, mRID).Value <> "" Then mGrid.Item(7, mRID).Value = My.Resources.picture Else mGrid.Item(7, mRID).Value = My.Resources.null
                FEditRecipe.FGActualizeNutritionPicture(mRID)
            Next
        End If

        ' Appends one blank row for a new entry. Both of its image columns get the null image
        ' explicitly, like empty rows above.
        mGrid.Rows.Add(1)
        mGrid.Item(2, mGrid.RowCount() - 1).Value = My.Resources.null
        mGrid.Item(7, mGrid.RowCount() - 1).Value = My.Resources.null

        Return mGrid
    End Function

    ''' <summary>
    ''' Only the exact text "0" is blanked. Values such as "0.0" or " 0" are returned unchanged.
    ''' </summary>
    Public Function mGetQuantity(mQuantyty As String) As String
        mGetQuantity = ""
        If mQuantyty = "0" Then
            mGetQuantity = ""
        Else
            mGetQuantity = mQuantyty
        End If
    End Function
#End Region

#Region "--- SaveField ---"
    ''' <summary>
    ''' Turns a raw value into an SQL literal according to a type code. 0 is text (blank gives
    ''' NULL), 1 is number, 2 is boolean, 3 is date, 4 is text that is never NULL (blank gives ''),
    ''' and 5 is text also passed through CleanTagString. Any other code returns "NULL".
    ''' </summary>
    Public Function SaveField(mValue As String, mTyp As Int32) As String
        SaveField = "NULL"
        If mTyp = 0 Then
            ' DB_TEXT
            If Trim(mValue) = "" Then
                SaveField = "NULL"
            Else
                SaveField = "'" & CleanString(mValue) & "'"
            End If
        ElseIf mTyp = 1 Then
            ' DB_NUMBER
            If mValue = "" Or Not IsNumeric(mValue) Then
                ' Empty or non-numeric input is stored as 0, not NULL.
                SaveField = "0"
            Else
                ' A decimal comma is swapped for a point, so "1,5" is written as 1.5.
                SaveField = ReplacedString(mValue, ",", ".")
            End If
        ElseIf mTyp = 2 Then
            ' DB_BOOLEAN
            If mValue = "0" Or UCase(mValue) = "FALSE" Then
                ' Only "0", "1" and case-insensitive "false"/"true" are recognised. Anything else,
                ' such as "yes", is stored as 0.
                SaveField = "0"
            ElseIf mValue = "1" Or UCase(mValue) = "TRUE" Then
                SaveField = "1"
            Else
                SaveField = "0"
            End If
        ElseIf mTyp = 3 Then
            ' Dates are stored in the integer form produced by eDateToInteger. Text that is not a
            ' date stores the current moment instead.
            If IsDate(mValue) Then
                SaveField = eDateToInteger(CDate(mValue))
            Else
                SaveField = eDateToInteger(Now)
            End If
        ElseIf mTyp = 4 Then
            If Trim(mValue) = "" Then
                ' Unlike type 0, a blank value gives an empty string literal rather than NULL.
                SaveField = "''"
            Else
                SaveField = "'" & CleanString(mValue) & "'"
            End If
        ElseIf mTyp = 5 Then
            If Trim(mValue) = "" Then
                SaveField = "NULL"
            Else
                ' CleanString runs first, so apostrophes are already replaced before
                ' CleanTagString sees the text.
                SaveField = "'" & CleanTagString(CleanString(mValue)) & "'"
            End If
        End If
    End Function
#End Region

#Region "--- CleanString ---"
    ''' <summary>
    ''' Trims spaces, CR and LF from both ends and replaces every straight apostrophe with the acute
    ''' accent ´. UnCleanString reverses that replacement.
    ''' </summary>
    Public Function CleanString(StrText As String) As String
        Dim mFrom As Double, mStr As String = RTrim(StrText)

        If mStr <> "" Then
            ' RTrim only removes spaces, so a loop is needed for mixed endings. For example, "abc
            ' " followed by CR LF survives RTrim; the loop then removes LF, CR and the space,
            ' leaving "abc".
            Do While Right(mStr, 1) = " " Or Right(mStr, 1) = vbCr Or Right(mStr, 1) = vbLf
                mStr = Left(mStr, Len(mStr) - 1)
            Loop
            Do While Left(mStr, 1) = " " Or Left(mStr, 1) = vbCr Or Left(mStr, 1) = vbLf
                mStr = Right(mStr, Len(mStr) - 1)
            Loop
            ' Replaces one apostrophe per pass, searching from the start each time. The loop ends
            ' because each pass removes one apostrophe; "it's" becomes "it´s".
            Do While InStr(1, mStr, "'") <> 0
                mFrom = InStr(1, mStr, "'")
                mStr = Left(mStr, mFrom - 1) & "´" & Right(mStr, Len(mStr) - mFrom)
            Loop
        End If
        Return Trim(mStr)
    End Function

    ''' <summary>
    ''' Every ´ becomes an apostrophe, including one that was typed by the user rather than produced
    ''' by CleanString.
    ''' </summary>
    Public Function UnCleanString(StrText As String) As String
        UnCleanString = RTrim(StrText)
        If UnCleanString <> "" Then
            UnCleanString = ReplacedString(UnCleanString, "´", "'")
        End If
        Return Trim(UnCleanString)
    End Function

    ''' <summary>
    ''' Does the same end trimming as CleanString but leaves apostrophes unchanged.
    ''' </summary>
    Public Function QuickCleanString(StrText As String) As String
        Dim mStr As String = RTrim(StrText)

        If mStr <> "" Then
            Do While Right(mStr, 1) = " " Or Right(mStr, 1) = vbCr Or Right(mStr, 1) = vbLf
                mStr = Left(mStr, Len(mStr) - 1)
            Loop
            Do While Left(mStr, 1) = " " Or Left(mStr, 1) = vbCr Or Left(mStr, 1) = vbLf
                mStr = Right(mStr, Len(mStr) - 1)
            Loop
        End If
        Return Trim(mStr)
    End Function
#End Region

#Region "--- Picture Functions ---"
    ''' <summary>
    ''' Loads the file into the box. If either side exceeds mMaxSize, it redraws the image onto a
    ''' bitmap scaled by one ratio, keeping the aspect. The same box is returned, set to
    ''' StretchImage.
    ''' </summary>
    Public Function eResizePicture(mPicture As PictureBox, mPathPicture As String, Optional mMaxSize As Integer = 350) As PictureBox
        Dim mWidth As Long, mHeight As Long
        Dim mRatio As String
        Dim mNewBitmap As Bitmap, mOldBitmap As Bitmap
        Dim mGraphics As Graphics
        Dim mScale As Single

        ' Dir returns "" when the path matches no file, so a missing file leaves the current image
        ' untouched.
        If Dir(mPathPicture) <> "" Then
            mPicture.Image = Image.FromFile(Replace(mPathPicture, "\", IO.Path.DirectorySeparatorChar))
            mPicture.SizeMode = PictureBoxSizeMode.AutoSize
            mHeight = mPicture.Image.Height
            mWidth = mPicture.Image.Width
            If mHeight > mMaxSize Or mWidth > mMaxSize Then
                ' The ratio comes from the side that exceeds the limit by more. Example: 700x500
                ' with a maximum of 350 gives excesses of 350 (width) and 150 (height), so the
                ' ratio is 350/700 = 0.5 and the result is 350x250.
                If mHeight - mMaxSize > mWidth - mMaxSize Then
                    mRatio = mMaxSize / mHeight
                Else
                    mRatio = mMaxSize / mWidth
                End If
                ' mRatio holds the quotient as text; Single.Parse turns it back into the scale
                ' factor used for both dimensions.
                mScale = Single.Parse(mRatio)
                mOldBitmap = New Bitmap(mPicture.Image)
                mNewBitmap = New Bitmap(CInt(mOldBitmap.Width * mScale), CInt(mOldBitmap.Height * mScale))
                mGraphics = Graphics.FromImage(mNewBitmap)
                mGraphics.DrawImage(mOldBitmap, 0, 0, mNewBitmap.Width + 1, mNewBitmap.Height + 1)
                mPicture.Image = mNewBitmap
            End If
        End If
        eResizePicture = mPicture
        ' The box was AutoSize while the image loaded. StretchImage is set on the same object that
        ' was just assigned as the result, so the caller sees it.
        mPicture.SizeMode = PictureBoxSizeMode.StretchImage
    End Function

    ''' <summary>
    ''' Sizes the control, not the image, so its longer side is at most mMaxSize with the aspect
    ''' kept. A blank picture name clears the image and makes the box an mMaxSize square.
    ''' </summary>
    Public Function eResizeViewPicture(ByRef mPicture As PictureBox, ByRef mPictureName As String, Optional mMaxSize As Integer = 300) As PictureBox
        If Trim(mPictureName) <> "" Then
            If mPicture.Image IsNot Nothing Then
                Dim mRatio As String
                ' Example: a 600x400 image with a maximum of 300 sets the box to 300 wide and
                ' 400/600 × 300 = 200 high. Square images take the height branch.
                If mPicture.Image.Width > mPicture.Image.Height Then
                    If mPicture.Image.Width > mMaxSize Then
                        mPicture.Width = mMaxSize
                        mRatio = mPicture.Image.Height / mPicture.Image.Width
                        mPicture.Height = CInt(mMaxSize * CDbl(mRatio))
                    Else
                        mPicture.Width = mPicture.Image.Width
                        mPicture.Height = mPicture.Image.Height
                    End If
                Else
                    If mPicture.Image.Height > mMaxSize Then
                        mPicture.Height = mMaxSize
                        mRatio = mPicture.Image.Width / mPicture.Image.Height
                        mPicture.Width = CInt(mMaxSize * CDbl(mRatio))
                    Else
                        mPicture.Width = mPicture.Image.Width
                        mPicture.Height = mPicture.Image.Height
                    End If
                End If
            End If
        Else
            mPicture.Image = Nothing
            mPicture.Width = mMaxSize
            mPicture.Height = mMaxSize
        End If
        Return mPicture
    End Function

    ''' <summary>
    ''' Applies the same sizing rule as eResizeViewPicture, but to an image file, and returns
    ''' {width, height}. A blank path returns {10, 10}.
    ''' </summary>
    Public Function mHtmlResizePicture(ByRef mPicturePath As String, Optional mMaxSize As Integer = 300) As Integer()
        Dim mHeight As Integer
        Dim mSize() As Integer
        Dim mRatio As String
        Dim mWidth As Integer
        Dim mImage As Image

        If Trim(mPicturePath) <> "" Then
            mImage = Image.FromFile(Replace(mPicturePath, "\", IO.Path.DirectorySeparatorChar))
            If Not mImage Is Nothing Then
                If mImage.Width > mImage.Height Then
                    If mImage.Width > mMaxSize Then
                        mWidth = mMaxSize
                        mRatio = mImage.Height / mImage.Width
                        mHeight = CInt(mMaxSize * CDbl(mRatio))
                    Else
                        mWidth = mImage.Width
                        mHeight = mImage.Height
                    End If
                Else
                    If mImage.Height > mMaxSize Then
                        mHeight = mMaxSize
                        mRatio = mImage.Width / mImage.Height
                        mWidth = CInt(mMaxSize * CDbl(mRatio))
                    Else
                        mWidth = mImage.Width
                        mHeight = mImage.Height
                    End If
                End If
            End If
        Else
            mWidth = 10
            mHeight = 10
        End If
        ' ReDim mSize(1) creates two elements, index 0 for width and 1 for height.
        ReDim mSize(1)
        mSize(0) = mWidth
        mSize(1) = mHeight
        Return mSize
    End Function
#End Region

#Region "--- Validate ---"
    ''' <summary>
    ''' Checks one input control according to its type. On failure it focuses the control and shows
    ''' an error whose field name is the Lng text for the control's Tag. Control types not listed
    ''' always pass.
    ''' </summary>
    Public Function mItemValidate(mPolozka As Object, mNoValue As String) As Boolean
        mItemValidate = True
        If TypeOf mPolozka Is TextBox Then
            ' A TextBox fails when its trimmed text equals mNoValue; for example, mNoValue ""
            ' rejects a blank box.
            If Trim(mPolozka.Text) = mNoValue Then mItemValidate = False
        ElseIf TypeOf mPolozka Is ComboBox Then
            If mPolozka.Name = "FTCategory" Then
                ' FTCategory fails when nothing is selected or when its text starts with the em
                ' dash "—".
                If mPolozka.SelectedIndex = -1 Or Left(mPolozka.Text, 1) = "—" Then mItemValidate = False
            ElseIf mPolozka.Name = "FTUnit" Then
                If mPolozka.Text = "" Then mItemValidate = False
            Else
                ' Any other ComboBox is judged by the text of FEditRecipe.FTCategory, not by its
                ' own text.
                If FEditRecipe.FTCategory.Text = "" Then mItemValidate = False
            End If
        ElseIf TypeOf mPolozka Is DateTimePicker Then
            If Not IsDate(mPolozka.text) Then mItemValidate = False
        ElseIf TypeOf mPolozka Is NumericUpDown Then
            If Not IsNumeric(mPolozka.text) Then mItemValidate = False
        End If
        If Not mItemValidate Then
            mPolozka.Focus()
            MsgBox(Lng("ERR00010") & " '" & Lng(mPolozka.Tag) & "'.", MsgBoxStyle.Critical, Lng("ERR00011"))
        End If
    End Function
#End Region

#Region "--- Zip Functions ---"
    ''' <summary>
    ''' Copies the archive to Temp\~2, restores its header with eUnCodeZip, and extracts it with the
    ''' password chosen by NoDiacriticPassword. It returns the target folder with a trailing
    ''' backslash, or "" after logging any exception.
    ''' </summary>
    Public Function eUnZipFile(mZipPath As String, Optional mUnzipPath As String = "\Temp\~3", Optional NoDiacriticPassword As Boolean = True) As String
        Dim mI As Integer
        Dim mDirectories() As String, mExtensions() As String
        Dim mTempZip As String
        Dim mFastZip As New ICSharpCode.SharpZipLib.Zip.FastZip

        Try
            ' Both folders are emptied first, so files from an earlier extraction do not remain.
            Main.ClearDirectory(Main.App.PathApplicationData & mUnzipPath)
            Main.ClearDirectory(Main.App.PathApplicationData & "\Temp\~2")
            mTempZip = Main.App.PathApplicationData & "\Temp\~2\" & mFileSuck(mZipPath)
            ' The header rewrite in eUnCodeZip then changes only this temporary copy, never the
            ' caller's file.
            File.Copy(mZipPath, mTempZip, True)
            eUnCodeZip(mTempZip)
            If NoDiacriticPassword Then
                mFastZip.Password = "<ZIP_PASSWORD>"
            Else
                mFastZip.Password = "<ZIP_PASSWORD_DIACRITIC>"
            End If
            mFastZip.RestoreAttributesOnExtract = False
            mFastZip.RestoreDateTimeOnExtract = True
            mFastZip.CreateEmptyDirectories = True
            ' Each ExtractZip call passes one extension as the FastZip file filter, so the archive
            ' is read once per extension.
            mExtensions = Split("ecd;jpg;gif;bmp;jpeg;tif;reg;log;dnk", ";")
            mDirectories = Split(";Author;Ingredient;Main;SendRecipes;NewRecipes", ";")
            For mI = 0 To UBound(mExtensions)
                mFastZip.ExtractZip(mTempZip, Main.App.PathApplicationData & mUnzipPath & "\", mExtensions(mI))
            Next
            Main.ClearDirectory(Main.App.PathApplicationData & "\Temp\~2")
            eUnZipFile = Main.App.PathApplicationData & mUnzipPath & "\"
        Catch ex As Exception
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            eUnZipFile = ""
        End Try
    End Function

    ''' <summary>
    ''' Empties Temp\~3 and zips the folder recursively into it under the chosen password. It then
    ''' marks the archive with eCodeZip and returns its full path, or "" when the archive is not
    ''' found there.
    ''' </summary>
    Public Function eZipFile(mDirectoryPathCompress As String, mZipName As String, Optional NoDiacriticPassword As Boolean = True) As String
        Dim mFastZip As New ICSharpCode.SharpZipLib.Zip.FastZip

        eZipFile = ""
        ' Kill with a wildcard raises an error when nothing matches, so it runs only when Dir
        ' finds a file.
        If Dir(Main.App.PathApplicationData & "\Temp\~3\*.*") <> "" Then Kill(Main.App.PathApplicationData & "\Temp\~3\*.*")
        mFastZip.CreateEmptyDirectories = True
        If Right(mDirectoryPathCompress, 1) <> "\" Then mDirectoryPathCompress &= "\"
        If NoDiacriticPassword Then
            mFastZip.Password = "<ZIP_PASSWORD>"
        Else
            mFastZip.Password = "<ZIP_PASSWORD_DIACRITIC>"
        End If
        ' True makes the archive include subfolders; the two empty strings are the file and
        ' directory filters.
        mFastZip.CreateZip(Main.App.PathApplicationData & "\Temp\~3\" & mZipName, mDirectoryPathCompress, True, "", "")
        ' Dir on the folder returns only the first file name. The check relies on Temp\~3 holding
        ' nothing but the new archive, which the earlier Kill arranged.
        If Dir(Main.App.PathApplicationData & "\Temp\~3\") = mZipName Then
            eCodeZip(Main.App.PathApplicationData & "\Temp\~3\" & mZipName)
            If Dir(Main.App.PathApplicationData & "\Temp\~3\") = mZipName Then eZipFile = Main.App.PathApplicationData & "\Temp\~3\" & mZipName
        End If
    End Function

    ''' <summary>
    ''' Overwrites the first two bytes, where a zip archive has "PK", with "EC". Position 1 is the
    ''' file start, because VB file positions start at 1.
    ''' </summary>
    Public Sub eCodeZip(Soubor As String)
        Dim mText As String
        Dim mFile As Short = FreeFile()

        FileOpen(mFile, Soubor, OpenMode.Binary)
        mText = "EC"
        FilePut(mFile, mText, 1)
        FileClose(mFile)
    End Sub

    ''' <summary>
    ''' Writes "PK" back only when the first two bytes read "EC", so an unmarked archive passes
    ''' through unchanged.
    ''' </summary>
    Public Sub eUnCodeZip(Soubor As String)
        Dim mText As String
        Dim mFile As Short = FreeFile()

        FileOpen(mFile, Soubor, OpenMode.Binary)
        ' FileGet reads as many characters as the string already holds, so Space(2) makes it read
        ' exactly two.
        mText = Space(2)
        FileGet(mFile, mText, 1)
        If mText = "EC" Then
            mText = "PK"
            FilePut(mFile, mText, 1)
        End If
        FileClose(mFile)
    End Sub

    ''' <summary>
    ''' Returns True when the first two bytes are neither "EC" nor "PK".
    ''' </summary>
    Public Function mIsCode(ByRef Soubor As String) As Boolean
        Dim mText As String
        Dim mFile As Short = FreeFile()

        FileOpen(mFile, Soubor, OpenMode.Binary)
        mText = Space(2)
        FileGet(mFile, mText, 1)
        FileClose(mFile)
        Return Not (mText = "EC" Or mText = "PK")
    End Function
#End Region

#End Region

End Module
