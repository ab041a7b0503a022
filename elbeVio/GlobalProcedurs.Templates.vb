' Fills HTML templates by replacing each "<EK_code>" placeholder with a value from a lookup
' function for a recipe, a dining menu, the shopping calendar or statistics. SplitTemplate first
' cuts a template into header, menu header, body, menu footer and footer sections.
' eRunTemplateRecipes then repeats the body once per recipe ID. eRunTemplateMenu repeats the menu
' sections once per menu and hands each menu's recipes to eRunTemplateRecipes. eGetTips builds a
' separate HTML page listing tips, or showing one tip, from the TIPS table.
Imports System.Text

Partial Module GlobalProcedurs

    ''' <summary>
    ''' Takes each placeholder from the first "&lt;EK_" up to the next "&gt;", keeps the text before
    ''' it, and replaces the tag with HtmlPolozkaRecipe's value for the lowercased code prefixed
    ''' with "r". For example, "A&lt;EK_Name&gt;B" gives the code "rname", and the result is "A" +
    ''' value + "B". A "&lt;EK_" with no later "&gt;" ends the loop, and the rest of the text is
    ''' copied as it is.
    ''' </summary>
    Public Function eTemplateRecipes(ByVal mSourceText As String, ByVal mIDRecipe As String, ByVal OutputConvert As Boolean, Optional ByVal mDiacritic As Boolean = True) As String
        Dim tmpText As String = ""
        Dim tmpCod As String
        Do While Not InStr(mSourceText, "<EK_") = 0 AndAlso Not InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") = 0
            ' Mid takes the tag without its closing ">", for example "<EK_Name" (8 characters).
            ' Right then drops the 4-character "<ek_" to leave "name".
            tmpCod = LCase(Mid(mSourceText, InStr(mSourceText, "<EK_"), InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") - InStr(mSourceText, "<EK_")))
            tmpCod = Right(tmpCod, Len(tmpCod) - 4)
            If mDiacritic = False Then
                tmpText = tmpText & Left(mSourceText, InStr(mSourceText, "<EK_") - 1) & mRemoveDiacritics(HtmlPolozkaRecipe("r" & tmpCod, mIDRecipe, OutputConvert))
            Else
                tmpText = tmpText & Left(mSourceText, InStr(mSourceText, "<EK_") - 1) & HtmlPolozkaRecipe("r" & tmpCod, mIDRecipe, OutputConvert)
            End If
            ' Cuts the source just past the ">" so that the next InStr finds the following
            ' placeholder. With "A<EK_Name>B", ">" is at position 10, so Right keeps 11 - 10 = 1
            ' character, "B".
            mSourceText = Right(mSourceText, Len(mSourceText) - InStr(InStr(mSourceText, "<EK_"), mSourceText, ">"))
        Loop
        tmpText = tmpText & mSourceText
        eTemplateRecipes = tmpText
        If eTemplateRecipes = "" Then eTemplateRecipes = mSourceText
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00008"), "ERGP63593", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If
    End Function

    ''' <summary>
    ''' Same placeholder loop as eTemplateRecipes, but values come from HtmlPolozkaMenu for the
    ''' given menu ID.
    ''' </summary>
    Public Function eTemplateMenu(ByVal mSourceText As String, ByVal mIDMenu As String, ByVal OutputConvert As Boolean, Optional ByVal mDiacritic As Boolean = True) As String
        Dim tmpText As String = ""
        Dim tmpCod As String
        Do While Not InStr(mSourceText, "<EK_") = 0 AndAlso Not InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") = 0
            tmpCod = LCase(Mid(mSourceText, InStr(mSourceText, "<EK_"), InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") - InStr(mSourceText, "<EK_")))
            tmpCod = Right(tmpCod, Len(tmpCod) - 4)
            If mDiacritic = False Then
                tmpText = tmpText & Left(mSourceText, InStr(mSourceText, "<EK_") - 1) & mRemoveDiacritics(HtmlPolozkaMenu("r" & tmpCod, mIDMenu, OutputConvert))
            Else
                tmpText = tmpText & Left(mSourceText, InStr(mSourceText, "<EK_") - 1) & HtmlPolozkaMenu("r" & tmpCod, mIDMenu, OutputConvert)
            End If
            mSourceText = Right(mSourceText, Len(mSourceText) - InStr(InStr(mSourceText, "<EK_"), mSourceText, ">"))
        Loop
        tmpText = tmpText & mSourceText
        eTemplateMenu = tmpText
        If eTemplateMenu = "" Then eTemplateMenu = mSourceText
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00008"), "ERGP63593", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If
    End Function

    ''' <summary>
    ''' mIDRecipe is a comma-separated list. The header and footer are filled with the first ID
    ''' only, and the body is repeated for each non-empty ID. For example, "12,,15" gives
    ''' header(12), body(12), body(15), footer(12).
    ''' </summary>
    Public Function eRunTemplateRecipes(ByVal mSourceText As String, ByVal mIDRecipe As String, ByVal OutputConvert As Boolean, Optional ByVal mDiacritic As Boolean = True) As String
        Dim tmpText As New StringBuilder
        Dim tmpIDRecipe() As String
        Dim mSplit As mSplitTemplate
        Dim tmpI As Integer

        tmpIDRecipe = Split(mIDRecipe, ",")
        mSplit = SplitTemplate(mSourceText)

        tmpText.Clear()


        If UBound(tmpIDRecipe) >= 0 Then
            tmpText.Append(eTemplateRecipes(mSplit.tHeader, tmpIDRecipe(0), OutputConvert, mDiacritic))
        Else
            tmpText.Append(mSplit.tHeader)
        End If

        For tmpI = 0 To UBound(tmpIDRecipe)
            ' Empty entries, such as those from doubled or trailing commas, produce no body copy.
            If Not tmpIDRecipe(tmpI) = "" Then tmpText.Append(eTemplateRecipes(mSplit.tBody, tmpIDRecipe(tmpI), OutputConvert, mDiacritic))
        Next

        If UBound(tmpIDRecipe) >= 0 Then
            tmpText.Append(eTemplateRecipes(mSplit.tFooter, tmpIDRecipe(0), OutputConvert, mDiacritic))
        Else
            tmpText.Append(mSplit.tFooter)
        End If


        eRunTemplateRecipes = tmpText.ToString
    End Function

    ''' <summary>
    ''' For each menu ID, the output is the menu header, then the menu's recipes rendered through
    ''' the body section, then the menu footer. The outer header and footer are written once, filled
    ''' with the first menu ID. Unlike recipe IDs, empty menu IDs are not skipped.
    ''' </summary>
    Public Function eRunTemplateMenu(ByVal mSourceText As String, ByVal mIDMenu As String, ByVal OutputConvert As Boolean, Optional ByVal mDiacritic As Boolean = True) As String
        Dim tmpIDMenu() As String
        Dim tmpI As Integer
        Dim mSplit As mSplitTemplate
        Dim tmpList() As String
        Dim tmpS As Integer
        Dim tmpReceptList As String

        tmpIDMenu = Split(mIDMenu, ",")
        mSplit = SplitTemplate(mSourceText)

        eRunTemplateMenu = eTemplateMenu(mSplit.tHeader, tmpIDMenu(0), OutputConvert, mDiacritic)

        For tmpI = 0 To UBound(tmpIDMenu)
            ' Doubling single quotes keeps the ID inside the SQL string literal. RLIST ordering
            ' fixes the order in which the menu's recipes are rendered.
            tmpList = SelectSQLArray("SELECT RRECIPE_ID FROM DININGMENUROWS WHERE RPARENT_ID = '" & Replace(tmpIDMenu(tmpI), "'", "''") & "' ORDER BY RLIST ASC")
            eRunTemplateMenu = eRunTemplateMenu & eTemplateMenu(mSplit.tMenuHeader, tmpIDMenu(tmpI), OutputConvert, mDiacritic)

            tmpReceptList = ""
            For tmpS = 0 To UBound(tmpList)
                If Not tmpList(tmpS) = "" Then tmpReceptList = tmpReceptList & tmpList(tmpS) & ","
            Next
            ' The loop leaves a trailing comma, for example "3,7,", and this reduces the list to
            ' "3,7".
            tmpReceptList = RemoveLastSeparator(tmpReceptList, ",")
            ' Wrapping the body in EK_BODY markers makes the nested SplitTemplate return exactly
            ' this text as its body, with an empty header and footer. As a result, only the
            ' per-recipe body copies are added here. A menu with no recipes adds no body.
            If Not tmpReceptList = "" Then eRunTemplateMenu = eRunTemplateMenu & eRunTemplateRecipes("<EK_BODY>" & mSplit.tBody & "</EK_BODY>", tmpReceptList, OutputConvert, mDiacritic)
            eRunTemplateMenu = eRunTemplateMenu & eTemplateMenu(mSplit.tMenuFooter, tmpIDMenu(tmpI), OutputConvert, mDiacritic)
        Next
        eRunTemplateMenu = eRunTemplateMenu & eTemplateMenu(mSplit.tFooter, tmpIDMenu(0), OutputConvert, mDiacritic)

    End Function

    ''' <summary>
    ''' Searches an uppercased copy of the text, so section markers match in any letter case. The
    ''' positions found are then applied to the original text. A section is filled only when both
    ''' its opening and closing markers are found. If no section is found at all, the whole text
    ''' becomes the body.
    ''' </summary>
    Public Function SplitTemplate(ByVal mText As Object) As mSplitTemplate
        Dim tmpI(9) As Integer
        tmpI(0) = InStr(UCase(mText), "<EK_HEADER>")
        tmpI(1) = InStr(UCase(mText), "</EK_HEADER>")

        tmpI(2) = InStr(UCase(mText), "<EK_DININGMENU_HEADER>")
        tmpI(3) = InStr(UCase(mText), "</EK_DININGMENU_HEADER>")

        tmpI(4) = InStr(UCase(mText), "<EK_BODY>")
        tmpI(5) = InStr(UCase(mText), "</EK_BODY>")

        tmpI(6) = InStr(UCase(mText), "<EK_DININGMENU_FOOTER>")
        tmpI(7) = InStr(UCase(mText), "</EK_DININGMENU_FOOTER>")

        tmpI(8) = InStr(UCase(mText), "<EK_FOOTER>")
        tmpI(9) = InStr(UCase(mText), "</EK_FOOTER>")

        With SplitTemplate
            .tHeader = ""
            .tMenuHeader = ""
            .tBody = ""
            .tMenuFooter = ""
            .tFooter = ""

            ' The added constants are the opening marker lengths: 11 for "<EK_HEADER>", 22 for the
            ' dining-menu markers, and 9 for "<EK_BODY>". For "<EK_HEADER>ab</EK_HEADER>", the
            ' positions are 1 and 14, so Mid(text, 12, 14 - 1 - 11) gives "ab".
            If tmpI(0) > 0 And tmpI(1) > 0 Then .tHeader = Mid(mText, tmpI(0) + 11, tmpI(1) - tmpI(0) - 11)
            If tmpI(2) > 0 And tmpI(3) > 0 Then .tMenuHeader = Mid(mText, tmpI(2) + 22, tmpI(3) - tmpI(2) - 22)
            If tmpI(4) > 0 And tmpI(5) > 0 Then .tBody = Mid(mText, tmpI(4) + 9, tmpI(5) - tmpI(4) - 9)
            If tmpI(6) > 0 And tmpI(7) > 0 Then .tMenuFooter = Mid(mText, tmpI(6) + 22, tmpI(7) - tmpI(6) - 22)
            If tmpI(8) > 0 And tmpI(9) > 0 Then .tFooter = Mid(mText, tmpI(8) + 11, tmpI(9) - tmpI(8) - 11)

            ' Fallback for a template with no section markers: the body, and therefore the per-ID
            ' repetition, covers the whole text.
            If .tHeader = "" And .tMenuHeader = "" And .tBody = "" And .tMenuFooter = "" And .tFooter = "" Then .tBody = mText
        End With

    End Function


    ''' <summary>
    ''' Same placeholder loop, but the lowercased code goes to HtmlPolozkaCallendarShopping as it
    ''' is, without an "r" prefix, and no ID or diacritics option is used.
    ''' </summary>
    Public Function eTemplateCallendarShopping(ByVal mSourceText As String) As String
        Dim tmpText As String = ""
        Dim tmpCod As String
        Do While Not InStr(mSourceText, "<EK_") = 0 AndAlso Not InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") = 0
            tmpCod = LCase(Mid(mSourceText, InStr(mSourceText, "<EK_"), InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") - InStr(mSourceText, "<EK_")))
            tmpCod = Right(tmpCod, Len(tmpCod) - 4)
            tmpText = tmpText & Left(mSourceText, InStr(mSourceText, "<EK_") - 1) & HtmlPolozkaCallendarShopping(tmpCod)
            mSourceText = Right(mSourceText, Len(mSourceText) - InStr(InStr(mSourceText, "<EK_"), mSourceText, ">"))
        Loop
        tmpText = tmpText & mSourceText
        eTemplateCallendarShopping = tmpText
        If eTemplateCallendarShopping = "" Then eTemplateCallendarShopping = mSourceText
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00008"), "ERGP63593", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If
    End Function


    ''' <summary>
    ''' Same placeholder loop, with values from HtmlPolozka2 and the code passed without a prefix.
    ''' </summary>
    Public Function eTemplateStatistic(ByVal mSourceText As String) As String
        Dim tmpText As String = ""
        Dim tmpCod As String
        Do While Not InStr(mSourceText, "<EK_") = 0 AndAlso Not InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") = 0
            tmpCod = LCase(Mid(mSourceText, InStr(mSourceText, "<EK_"), InStr(InStr(mSourceText, "<EK_"), mSourceText, ">") - InStr(mSourceText, "<EK_")))
            tmpCod = Right(tmpCod, Len(tmpCod) - 4)
            tmpText = tmpText & Left(mSourceText, InStr(mSourceText, "<EK_") - 1) & HtmlPolozka2(tmpCod)
            mSourceText = Right(mSourceText, Len(mSourceText) - InStr(InStr(mSourceText, "<EK_"), mSourceText, ">"))
        Loop
        tmpText = tmpText & mSourceText
        eTemplateStatistic = tmpText
        If eTemplateStatistic = "" Then eTemplateStatistic = mSourceText
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00008"), "ERGP63593", Err.Description, Err.LastDllError, Err.Number)
            Err.Clear()
        End If
    End Function


    ''' <summary>
    ''' With no mID, lists every tip caption as a link in RORDER order. Otherwise it shows the
    ''' caption and text of the tip whose rID equals mID. Any exception, including a non-numeric mID
    ''' failing CLng, makes the function return an empty string instead of a page.
    ''' </summary>
    Public Function eGetTips(Optional mID As String = "") As String
        Dim tmpS As String = ""
        Dim ReturnList(,) As String
        Dim tmpI As Integer = 0

        Try
            tmpS = "<!DOCTYPE HTML PUBLIC ""-//W3C//DTD HTML 4.01 Transitional//EN"">" & vbCrLf
            ' Style sheet and image paths are built from the application folder, so the page loads
            ' its local files from the Html directory.
            tmpS = tmpS & "<html><head>" & vbCrLf & "<meta http-equiv=""content-type"" content=""text/html; charset=windows-1250""><link rel=""stylesheet"" href=""" & Main.App.Path & "\Html\tip.css"" type=""text/css"" media=""screen"" />" & vbCrLf & "<title></title></head><body topmargin=""0"" leftmargin=""0"">"

            tmpS = tmpS & "<div id=""helptitle"">Tipy</div><hr size=""1"" color=""#C0C0C0"">" & "<p>"

            If mID = "" Then
                ReturnList = SelectSQLArrayExpanded("SELECT rID, rCaption FROM TIPS ORDER BY RORDER ASC")
                ' The returned array is indexed (column, row), so the second dimension counts the
                ' rows.
                For tmpI = 0 To UBound(ReturnList, 2)
                    ' Each link carries the tip's rID in the elbeviosite:TipId= scheme, which
                    ' the host uses to request that single tip.
                    tmpS = tmpS & "<div class=""helpitem""><img border=""0"" src=""" & Main.App.Path & "\Html\Pictures\item.gif"" align=""absmiddle""> " & "<a href=""elbeviosite:TipId=" & ReturnList(0, tmpI) & """>" & ReturnList(1, tmpI) & "</a>" & "</div>"
                Next

            Else
                ' CLng turns mID into a number before it is placed in the SQL. Only the first
                ' returned row is shown.
                ReturnList = SelectSQLArrayExpanded("Select rCaption, rText FROM Tips WHERE rID = " & CLng(mID))
                tmpS = tmpS & "<div class=""helpcaption"">" & ReturnList(0, 0) & "</div><br /><br />"
                tmpS = tmpS & "<div>" & ReturnList(1, 0) & "</div>"
            End If

            tmpS = tmpS & "</p><br><hr size=""1"" color=""#C0C0C0"">" & "<p align=""center""><font size=""2"" face=""Arial""><font color=""#FFFFFF"">" & "<a href=""javascript:history.back()""><img border=""0"" src=""" & Main.App.Path & "\Html\Pictures\prev.gif"" alt=""Zpět"" width=""30"" height=""30""></a>"
            ' An empty TipId in this link leads back to the tip list, because eGetTips lists all
            ' tips when mID is empty.
            tmpS = tmpS & "<a href=""elbeviosite:TipId=""><img border=""0"" src=""" & Main.App.Path & "\Html\Pictures\home.gif"" alt=""Obsah"" width=""30"" height=""30""></a>"
            tmpS = tmpS & "<a href=""javascript:history.forward()""><img border=""0"" src=""" & Main.App.Path & "\Html\Pictures\next.gif"" alt=""Dále"" width=""30"" height=""30""></a></font></font></p></body></html>"

            eGetTips = tmpS
        Catch ex As Exception
            eGetTips = ""
        End Try
    End Function


End Module
