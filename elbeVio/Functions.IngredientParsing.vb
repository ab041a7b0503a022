' Turns free-text ingredient lists into rows of quantity, unit and text, and also holds small
' string, type and grid helpers. eReformatIngredients drives the parsing. It first runs the whole
' text through eCleanString and then eSolutionIngredients, which uses mCountVbcrlf to split the
' text into one ingredient per line. Each line then goes through mUnitCorrection, and its words
' are classified with IsQuantity and IsUnit. IsUnit and IsUnitConvert query the Units table
' through SelectSQL, so parsing issues a database query for each unit check.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Imports FirebirdSql.Data.FirebirdClient

Imports System.Web.HttpUtility
Imports System.Security.Cryptography

Partial Module Functions

#Region "Friend Function"

    ''' <summary>
    ''' Returns the part after the last backslash (Chr(92)) or slash, the file name of a path. A path
    ''' with neither comes back whole.
    ''' </summary>
    Function mFileSuck(ByVal mPathFile As String) As String
        ' An empty path is returned unchanged before Split and UBound run on it.
        If mPathFile = "" Then Return mPathFile
        ' Forward slashes become backslashes first, so mixed paths such as "a/b\c.jpg" still yield
        ' "c.jpg" as the last split element.
        Dim xReturn() As String = Split(Replace(mPathFile, "/", "\"), Chr(92))
        Return xReturn(UBound(xReturn))
    End Function


    ''' <summary>
    ''' Fills mIngredients with one entry per parsed line and also returns the same array. Within a
    ''' line, words are tested in a fixed order: quantity first, then a two-word unit, then a
    ''' one-word unit. Lines longer than 255 characters take several consecutive entries.
    ''' </summary>
    Function eReformatIngredients(ByVal mIngredientText As String, ByRef mIngredients() As Main.Ingredients)
        Dim xIndex As Integer
        Dim xItem As Integer
        Dim xIndexWord As Long
        Dim xWordIni() As String
        Dim xWords() As String
        Dim xText As String
        Dim xWordPos As Long
        Dim xPos As Integer
        Dim xStep(3) As String

        ' Cleaning runs before row splitting, so the separator detection in eSolutionIngredients
        ' sees text without outer spaces, line breaks or apostrophes.
        xText = eSolutionIngredients(eCleanString(mIngredientText))
        xWordIni = Split(xText, vbNewLine)
        xPos = 0
        ReDim mIngredients(0)
        For xIndex = 0 To UBound(xWordIni)
            If xIndex = 0 Then ReDim Preserve mIngredients(xIndex) Else ReDim Preserve mIngredients(UBound(mIngredients) + 1)
            xItem = UBound(mIngredients)
            ' Leading list markers ".", "*" and "-" are peeled off one at a time with a trim after
            ' each, so "- * 2 eggs" becomes "2 eggs".
            Do While Left(xWordIni(xIndex), 1) = "." Or Left(xWordIni(xIndex), 1) = "*" Or Left(xWordIni(xIndex), 1) = "-"
                xWordIni(xIndex) = Trim(Right(xWordIni(xIndex), Len(xWordIni(xIndex)) - 1))
            Loop
            xWordIni(xIndex) = SplittFraction(xWordIni(xIndex))
            ' Splits a unit glued to a number, for example "200g flour" to "200 g flour", so the
            ' space split below sees the quantity and unit as separate words.
            xWordIni(xIndex) = mUnitCorrection(xWordIni(xIndex))
            xWords = Split(xWordIni(xIndex), " ")

            xIndexWord = UBound(xWords)

            ' xIndexWord is the word count minus one. Case 0 is a single word, case 1 is two
            ' words, and the Else case covers three or more words.
            Select Case xIndexWord
                Case 0
                    mIngredients(xItem).Text = xWords(0)

                Case 1
                    ' With two words, a quantity on either side wins over a unit. "2 eggs" and
                    ' "eggs 2" both give Quantity 2 and Text "eggs".
                    If IsQuantity(xWords(0)) Then
                        mIngredients(xItem).Quantity = xWords(0)
                        mIngredients(xItem).Text = xWords(1)
                    ElseIf IsQuantity(xWords(1)) Then
                        mIngredients(xItem).Quantity = xWords(1)
                        mIngredients(xItem).Text = xWords(0)
                    ElseIf IsUnit(xWords(0)) Then
                        mIngredients(xItem).Unit = xWords(0)
                        mIngredients(xItem).Text = xWords(1)
                    ElseIf IsUnit(xWords(1)) Then
                        mIngredients(xItem).Unit = xWords(1)
                        mIngredients(xItem).Text = xWords(0)
                    Else
                        ' When neither word is a quantity or a unit, both words are kept together
                        ' as the text.
                        mIngredients(xItem).Text = xWords(0) & " " & xWords(1)
                    End If

                Case Else
                    ' Řešení dvou množství, které ponechá jen druhé - 2013-12-17
                    If IsQuantity(xWords(0)) And xWords(1) = "-" And IsQuantity(xWords(2)) And UBound(xWords) > 3 Then 'pokud jsou v dvě množství, ponechá jen druhé - to nejvyšší!
                        ' Worked example: "1 - 2 dl milk" has UBound 4. The second quantity moves
                        ' to slot 0 and the rest shift left by two, leaving "2 dl milk" with
                        ' xIndexWord 2. A four-word range like "1 - 2 eggs" fails the UBound > 3
                        ' test and is not collapsed.
                        xWords(0) = xWords(2)
                        For xWordPos = 3 To UBound(xWords)
                            xWords(xWordPos - 2) = xWords(xWordPos)
                        Next
                        ReDim Preserve xWords(UBound(xWords) - 2)
                        xIndexWord = UBound(xWords)
                    End If

                    If IsQuantity(xWords(0)) Then
                        mIngredients(xItem).Quantity = xWords(0)
                        If IsUnit(xWords(1) & " " & xWords(2)) Then
                            mIngredients(xItem).Unit = xWords(1) & " " & xWords(2)
                            For xWordPos = 3 To xIndexWord
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next
                        ElseIf IsUnit(xWords(1)) Then
                            mIngredients(xItem).Unit = xWords(1)
                            For xWordPos = 2 To xIndexWord
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next

                        Else
                            For xWordPos = 1 To xIndexWord
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next

                        End If
                    ElseIf IsQuantity(xWords(xIndexWord - 1)) Then
                        ' Quantity is second to last. For "plain flour 200 g", the quantity is
                        ' "200", the unit is "g", and the text is "plain flour".
                        mIngredients(xItem).Quantity = xWords(xIndexWord - 1)
                        If IsUnit(xWords(xIndexWord)) Then
                            mIngredients(xItem).Unit = xWords(xIndexWord)
                            For xWordPos = 0 To xIndexWord - 2
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next
                        Else
                            ' When the last word is not a unit, it is placed in front of a dash.
                            ' "eggs 2 large" becomes Text "large - eggs" with Quantity 2.
                            mIngredients(xItem).Text = xWords(xIndexWord) & " -"
                            For xWordPos = 0 To xIndexWord - 2
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next
                        End If
                    ElseIf IsQuantity(xWords(xIndexWord - 2)) Then
                        mIngredients(xItem).Quantity = xWords(xIndexWord - 2)
                        If IsUnit(xWords(xIndexWord - 1) & " " & xWords(xIndexWord)) Then
                            mIngredients(xItem).Unit = xWords(xIndexWord - 1) & " " & xWords(xIndexWord)
                            If xIndexWord > 2 Then
                                For xWordPos = 0 To xIndexWord - 3
                                    mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                                Next
                            End If

                        ElseIf IsUnit(xWords(xIndexWord - 1)) Then
                            mIngredients(xItem).Unit = xWords(xIndexWord - 1)
                            If xIndexWord > 2 Then
                                For xWordPos = 0 To xIndexWord - 3
                                    mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                                Next
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xIndexWord)
                            End If
                        Else
                            For xWordPos = 0 To xIndexWord
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next
                        End If
                    ElseIf IsQuantity(xWords(xIndexWord)) Then
                        ' Quantity is the last word. The two-word unit test only runs with at
                        ' least four words, so a three-word line such as "brown sugar 50" checks
                        ' only "sugar" as a unit.
                        mIngredients(xItem).Quantity = xWords(xIndexWord)
                        If xIndexWord > 2 And IsUnit(xWords(xIndexWord - 2) & " " & xWords(xIndexWord - 1)) Then
                            mIngredients(xItem).Unit = xWords(xIndexWord - 2) & " " & xWords(xIndexWord - 1)
                            For xWordPos = 0 To xIndexWord - 3
                                mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                            Next
                        Else
                            If IsUnit(xWords(xIndexWord - 1)) Then
                                mIngredients(xItem).Unit = xWords(xIndexWord - 1)
                                For xWordPos = 0 To xIndexWord - 2
                                    mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                                Next
                            Else
                                For xWordPos = 0 To xIndexWord - 1
                                    mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                                Next
                            End If
                        End If
                    Else
                        ' No quantity was found at the start or in the last three positions, so
                        ' the whole line becomes text.
                        For xWordPos = 0 To xIndexWord
                            mIngredients(xItem).Text = mIngredients(xItem).Text & " " & xWords(xWordPos)
                        Next
                    End If
            End Select

            ' Each piece was added with a leading space, so trimming here removes it. The text is
            ' cleaned again and leading markers are stripped a second time, because reordering
            ' words can bring a "-" to the front.
            mIngredients(xItem).Text = eCleanString(Trim(mIngredients(xItem).Text))
            Do While Left(mIngredients(xItem).Text, 1) = "." Or Left(mIngredients(xItem).Text, 1) = "*" Or Left(mIngredients(xItem).Text, 1) = "-"
                mIngredients(xItem).Text = Trim(Right(mIngredients(xItem).Text, Len(mIngredients(xItem).Text) - 1))
            Loop

            ' Trailing "," and then "." are passed to xFunction.RemoveLastSeparator so punctuation
            ' left over from the original list does not stay at the end of the text.
            mIngredients(xItem).Text = xFunction.RemoveLastSeparator(mIngredients(xItem).Text, ",")
            mIngredients(xItem).Text = xFunction.RemoveLastSeparator(mIngredients(xItem).Text, ".")
            mIngredients(xItem).IsTitle = False
            ' A text ending in ":" marks the entry as a heading. eSolutionIngredients puts such
            ' headings on their own line.
            If Right(mIngredients(xItem).Text, 1) = ":" Then mIngredients(xItem).IsTitle = True
            ' 255 - nastavení maximální délky co udělá Firebard (na rozdíl od SQL)

            xText = mIngredients(xItem).Text
            xWordPos = xItem
            If Len(xText) > 255 Then
                Do While Not xText = ""
                    ' The first pass resizes to xItem, which keeps the current entry and
                    ' overwrites its Text with the first chunk.
                    ReDim Preserve mIngredients(xWordPos)
                    mIngredients(xWordPos).Text = Left(xText, 255)
                    mIngredients(xWordPos).IsTitle = mIngredients(xItem).IsTitle
                    mIngredients(xWordPos).Picture = mIngredients(xItem).Picture
                    If Len(xText) > 255 Then xText = Right(xText, Len(xText) - 255) Else xText = ""
                    xWordPos += 1
                Loop
            End If

        Next

        ' The function has no declared return type, so the array comes back as Object. Callers can
        ' also read it through the ByRef parameter.
        Return mIngredients
    End Function

    ''' <summary>
    ''' Inserts spaces around a unit only when the text starts with digits that run straight into a
    ''' known unit word ending at a space. "200g flour" becomes "200 g flour", while "200 g", "200g"
    ''' and "flour" come back unchanged.
    ''' </summary>
    Function mUnitCorrection(ByVal mText As String) As String
        Dim xPos As Integer
        Dim xPosUnitOut As Integer
        Dim xFindNoNumber As Boolean = False
        ' After this loop, xPos is the first non-digit position, or Len + 1 when every character
        ' is numeric.
        For xPos = 1 To Len(mText)
            If IsNumeric(Mid(mText, xPos, 1)) = False Then
                xFindNoNumber = True
                Exit For
            End If
        Next
        If xFindNoNumber = True And xPos <> Len(mText) Then
            xPosUnitOut = InStr(xPos, mText, " ")
            ' InStr from xPos returns xPos itself when the first non-digit is already a space, so
            ' the "> xPos" test skips text that is already spaced.
            If xPosUnitOut > xPos And xPosUnitOut > 0 Then
                Dim xPom As String = Mid(mText, xPos, xPosUnitOut - xPos)
                ' xPos > 1 requires at least one leading digit, and IsUnit must confirm the word
                ' before anything is rewritten.
                If Trim(xPom) <> "" And xPos > 1 Then
                    If IsUnit(xPom) Then mText = Left(mText, xPos - 1) & " " & xPom & " " & Right(mText, Len(mText) - xPosUnitOut)
                End If
            End If
        End If
        Return mText
    End Function

    ''' <summary>
    ''' Returns the ingredient text with one ingredient per line, separated by vbNewLine. A heading
    ''' word ending in ":" is split onto its own line, and every line is passed through
    ''' KonverzeNaCislo.
    ''' </summary>
    Function eSolutionIngredients(ByVal String_ As String)
        ' Separators are tried in this order, and only the first one found is used: line feed,
        ' comma, semicolon, double space, pipe.
        Dim NovaOddelovaci(4) As String
        NovaOddelovaci(0) = vbLf
        NovaOddelovaci(1) = ","
        NovaOddelovaci(2) = ";"
        NovaOddelovaci(3) = "  "
        NovaOddelovaci(4) = "|"

        Dim Pomocny_String As String = String_
        Dim xRows() As String
        Dim i As Integer
        Dim a As Double

        ' The text is treated as a single run with inline separators when it has fewer CRLF breaks
        ' than one per 50 characters. For example, 300 characters with 2 breaks gives a limit of
        ' 6, so the separator path is taken. Very short texts, where CInt gives 0, always go to
        ' the line-break path.
        If mCountVbcrlf(Pomocny_String) < CInt(Len(Pomocny_String) / 50) Then 'Seperator v textu

            For i = 0 To UBound(NovaOddelovaci)
                ' A separator counts only if its first occurrence is within the first 49
                ' characters. This avoids splitting on a comma that appears late in a long
                ' sentence.
                If Not InStr(1, Pomocny_String, NovaOddelovaci(i)) = 0 And InStr(1, Pomocny_String, NovaOddelovaci(i)) < 50 Then
                    xRows = Split(Pomocny_String, NovaOddelovaci(i))
                    Pomocny_String = ""
                    For a = 0 To UBound(xRows)
                        If a < UBound(xRows) Then
                            ' A piece that starts with a digit is rejoined to the one before it,
                            ' except when splitting on line feeds. With a comma, "salt, 1,5 kg
                            ' flour" splits into "salt", " 1" and "5 kg flour", and this rejoins
                            ' the last two as "1,5 kg flour". The a += 1 then skips the piece that
                            ' was consumed.
                            If IsNumeric(Left(xRows(a + 1), 1)) And Not i = 0 Then
                                Pomocny_String = Pomocny_String & Trim(xRows(a)) & NovaOddelovaci(i) & xRows(a + 1) & vbNewLine ', Pokračuje bez mezery v textu po čísle - musíme vložit mezeru 
                                a += 1
                            Else
                                Pomocny_String = Pomocny_String & Trim(xRows(a)) & vbNewLine
                            End If
                        Else
                            Pomocny_String = Pomocny_String & Trim(xRows(a)) & vbNewLine
                        End If
                    Next
                    If Right(Pomocny_String, 2) = vbNewLine Then Pomocny_String = Left(Pomocny_String, Len(Pomocny_String) - 2)
                    Exit For
                End If

            Next
        Else
            ' Empty lines are dropped here, and each remaining line is trimmed.
            xRows = Split(Pomocny_String, vbNewLine)
            Pomocny_String = ""
            For a = 0 To UBound(xRows)
                If Not xRows(a) = "" Then Pomocny_String = Pomocny_String & Trim(xRows(a)) & vbNewLine
            Next
            If Right(Pomocny_String, 2) = vbNewLine Then Pomocny_String = Left(Pomocny_String, Len(Pomocny_String) - 2)
        End If

        xRows = Split(Pomocny_String, vbNewLine)
        Dim Vety() As String
        Pomocny_String = ""
        For a = 0 To UBound(xRows)
            Vety = Split(xRows(a), " ")
            If UBound(Vety) > 0 Then
                ' A first word ending in ":" is emitted as its own line, so "Dough: 200 g flour"
                ' becomes "Dough:" and "200 g flour". A row that is a single word is left as it
                ' is.
                If Right(Vety(0), 1) = ":" Then
                    Pomocny_String = Pomocny_String & Vety(0) & vbNewLine
                    xRows(a) = ""
                    For i = 1 To UBound(Vety)
                        xRows(a) = xRows(a) & Vety(i) & " "
                    Next
                    xRows(a) = Trim(xRows(a))
                End If
            End If

            ' Any stray CR or LF inside a row is turned into a space through ReplacedString before
            ' the row goes to KonverzeNaCislo.
            Pomocny_String = Pomocny_String & KonverzeNaCislo(ReplacedString(ReplacedString(xRows(a), vbCr, " "), vbLf, " ")) & vbNewLine
        Next

        If Right(Pomocny_String, 2) = vbNewLine Then Pomocny_String = Left(Pomocny_String, Len(Pomocny_String) - 2)
        Return Pomocny_String
    End Function

    ''' <summary>
    ''' Counts CRLF pairs. Each pass deletes the LF of the first pair, turning it into a lone CR,
    ''' and stops when no pair is left. So "a\r\nb\r\n" gives 2.
    ''' </summary>
    Function mCountVbcrlf(ByVal mText As String) As Integer
        Dim xReturn As Long
        xReturn = 0
        While InStr(mText, vbNewLine) <> 0
            mText = Left(mText, InStr(mText, vbNewLine)) & Right(mText, Len(mText) - (InStr(mText, vbNewLine) + 1))
            xReturn += 1
        End While
        Return xReturn
    End Function

    ''' <summary>
    ''' Trims spaces, CR and LF from both ends and replaces every apostrophe with "´", so the result
    ''' contains no apostrophe. An empty or all-space input returns an empty string.
    ''' </summary>
    Function eCleanString(ByVal StrText As String) As String
        Dim strPomocnik As String
        Dim mPos As Double
        strPomocnik = RTrim(StrText)

        If Not strPomocnik = "" Then
            Do While VB.Right(strPomocnik, 1) = " " Or VB.Right(strPomocnik, 1) = vbCr Or VB.Right(strPomocnik, 1) = vbLf
                strPomocnik = VB.Left(strPomocnik, Len(strPomocnik) - 1)
            Loop
            Do While VB.Left(strPomocnik, 1) = " " Or VB.Left(strPomocnik, 1) = vbCr Or VB.Left(strPomocnik, 1) = vbLf
                strPomocnik = VB.Right(strPomocnik, Len(strPomocnik) - 1)
            Loop
            ' Each pass replaces the first apostrophe still present, so the loop ends once none
            ' remain.
            Do While Not InStr(1, strPomocnik, Chr(39)) = 0
                mPos = InStr(1, strPomocnik, Chr(39))
                strPomocnik = VB.Left(strPomocnik, mPos - 1) & "´" & VB.Right(strPomocnik, Len(strPomocnik) - mPos)
            Loop
        End If

        eCleanString = Trim(strPomocnik)

    End Function

    ''' <summary>
    ''' Returns True only when the value SelectSQL gives back equals the input, ignoring case. Each
    ''' call runs one query against the Units table.
    ''' </summary>
    Function IsUnit(ByVal Retezec As String) As Boolean
        Dim xReturn As String = ""

        IsUnit = False
        xReturn = SelectSQL("SELECT rUnit FROM Units WHERE (UPPER(RUNIT) = UPPER(" & SaveField(Retezec, 0) & "))")
        If UCase(xReturn) = UCase(Retezec) Then IsUnit = True 'Jestliže provnaní vymění a zadaný následně stejný - Units_) tak je to jednotka

    End Function

    ''' <summary>
    ''' Returns the rCode of the conversion unit linked to the unit through Units.rParent_ID. The
    ''' unit is matched with LIKE, unlike the UPPER equality that IsUnit uses.
    ''' </summary>
    Function IsUnitConvert(ByVal mUnit As String) As String
        Return SelectSQL("SELECT B.rCode FROM Units A LEFT JOIN ConversionUnits B ON A.rParent_ID = B.rID WHERE A.rUnit LIKE " & SaveField(mUnit, 0) & ";")
    End Function

    ''' <summary>
    ''' Accepts plain numbers and simple fractions. "2" and "1/2" give True. "1-2", "-3", "3/2-4",
    ''' "1/2/3" and an empty string give False, because any "-" rejects the plain-number path and
    ''' both sides of the first "/" must be numeric.
    ''' </summary>
    Function IsQuantity(ByVal Retezec As String) As Boolean
        IsQuantity = False
        '1 1 1/2 1-2 3/2-4
        If IsNumeric(Retezec) And Not InStr(Retezec, "-") <> 0 Then
            IsQuantity = True
            Exit Function
        End If

        Dim mPositionDelimiter As Long                      'Pozice oddělovače - zlomek, interval ....
        mPositionDelimiter = InStr(Retezec, "/")            'Oddělovač je pouze zlomek
        ' The slash must be neither the first nor the last character, so "/2" and "1/" are
        ' rejected before the numeric checks.
        If mPositionDelimiter > 1 And mPositionDelimiter < Len(Retezec) Then
            If IsNumeric(Mid(Retezec, 1, mPositionDelimiter - 1)) And IsNumeric(Mid(Retezec, mPositionDelimiter + 1, Len(Retezec) - mPositionDelimiter)) Then
                IsQuantity = True
                Exit Function
            End If
        End If

    End Function

    ''' <summary>
    ''' Maps a .NET type to a code: numeric types give 1, String gives 0, Boolean gives 2 and Date
    ''' gives 3. Any other type, for example Single, also gives 0, the same as String.
    ''' </summary>
    Function mTypeToInt(ByVal mTyp As System.Type) As Integer
        Dim mVrat As Integer = 0

        If mTyp Is GetType(Int32) Or mTyp Is GetType(Double) Or _
            mTyp Is GetType(Int64) Or mTyp Is GetType(Int16) Or _
            mTyp Is GetType(Integer) Or mTyp Is GetType(Decimal) Then
            mVrat = 1 'Číslo
        ElseIf mTyp Is GetType(String) Then
            mVrat = 0
        ElseIf mTyp Is GetType(Boolean) Then
            mVrat = 2
        ElseIf mTyp Is GetType(Date) Then 'DateTimePiker
            mVrat = 3
        End If

        Return mVrat


    End Function

    ''' <summary>
    ''' Returns the IDs, or with mGetIndexRow the row indexes, of the rows the user chose. Rows
    ''' checked in the MARK column take precedence over selected rows. When neither exists, or
    ''' OnlyActualRow is set, the single result comes from GetGridActualID.
    ''' </summary>
    Friend Function GetSelectGridRow(ByVal mGrid As DataGridView, Optional ByVal mGetIndexRow As Boolean = False, Optional ByVal OnlyActualRow As Boolean = False, Optional ByVal OnlyNoMarked As Boolean = False) As String()
        Dim mIdxID As Integer = 0
        Dim mIdxMARK As Integer = 0
        Dim xCount As Integer
        Dim xLoop As Integer
        Dim xLoopIni As Integer
        xCount = 0
        Dim xLoopStart As Integer = 0
        Dim xArr(0) As String
        Try
            ' Commits a pending cell edit first, so a checkbox the user just clicked shows in the
            ' MARK value read below.
            mGrid.EndEdit()

            If Not OnlyActualRow Then
                ' Starting the loop at 1 skips the MARK pass, so only selected rows are
                ' considered.
                If OnlyNoMarked Then xLoopStart = 1
                mIdxID = GetIndexColumn(mGrid, "ID")
                mIdxMARK = GetIndexColumn(mGrid, "MARK")

                For xLoopIni = xLoopStart To 1
                    If xLoopIni = 0 Then
                        For xLoop = 0 To mGrid.RowCount - 1
                            If Not mGrid(mIdxMARK, xLoop).Value Is Nothing Then
                                If mGrid(mIdxMARK, xLoop).Value.ToString = "True" Then
                                    ReDim Preserve xArr(xCount)
                                    ' Because xArr is String, a row index or ID value is stored as
                                    ' its string form.
                                    If mGetIndexRow Then xArr(xCount) = xLoop Else xArr(xCount) = mGrid(mIdxID, xLoop).Value
                                    xCount += 1
                                End If
                            End If
                        Next
                    Else
                        For xLoop = 0 To mGrid.RowCount - 1
                            If mGrid.Rows(xLoop).Selected = True Then
                                ReDim Preserve xArr(xCount)
                                If mGetIndexRow Then xArr(xCount) = xLoop Else xArr(xCount) = mGrid(mIdxID, xLoop).Value
                                xCount += 1
                            End If
                        Next
                    End If

                    ' Adding 10 ends the For loop. Once any MARK rows are found, the selected-rows
                    ' pass never runs.
                    If xCount > 0 Then xLoopIni += 10
                Next
            End If

            ' xArr still has its single initial slot here, so the fallback fills index 0.
            If xCount = 0 Then
                xArr(0) = GetGridActualID(mGrid)
            End If

        Catch ex As Exception
            ' On any error the failure is logged, and a one-element array holding Nothing is
            ' returned instead of a partial list.
            WriteErrorLog(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            ReDim xArr(0)
        End Try

        Return xArr
    End Function


#End Region


End Module
