' Turns one named recipe field into the HTML or plain text that replaces a template placeholder.
' The single function first makes sure the requested recipe is the one in the shared recipe cache,
' loading it when the cached RID differs. It then branches on the upper-cased field name. Most
' branches read the cached recipe or its ingredient table through GetFieldValueRecipe and
' GetFieldValueIngredientRecipe and wrap the values in markup, while ConvertOutput chooses between
' formatted display output and the raw stored value. Any error left in Err is reported once at the
' end.
Imports System.IO
Imports System.Net

Partial Module Functions

    ''' <summary>
    ''' Return html code for recipe field
    ''' </summary>
    ''' <param name="Polozka">Field name</param>
    ''' <param name="IDRecipe">Recipe ID</param>
    ''' <returns>String</returns>
    Public Function HtmlPolozkaRecipe(ByVal Polozka As String, ByVal IDRecipe As String, Optional ByVal ConvertOutput As Boolean = True) As String
        Dim TextBefore As String
        Dim TextAfter As String
        ' Numeric size taken from a field-name suffix, such as 200 from RPICTURE200 or
        ' RPROCEDURES200; each branch treats a value of 20 or less as "no size given".
        Dim CislicePredText As Integer = 0
        ' Two-element result of mHtmlResizePicture: index 0 is the width and index 1 is the height
        ' written into the img tag.
        Dim ImagesSize(1) As Integer
        ' General scratch string: a picture file name in the picture branches, but also the raw
        ' time, the portion count or the unit text in later branches.
        Dim ImagesType As String = ""
        ' Starts as the last ingredient row index and then becomes the inclusive end of the rows
        ' to render.
        Dim CisleAutora As Long
        Dim TextPolozky As String = ""
        Dim HtmlPolozkaRecipeString As String = ""
        Dim StextMerny As String

        ' The result defaults to an empty string, so a branch that sets nothing returns "".
        HtmlPolozkaRecipe = ""

        ' Clears any error number left by earlier code, so the check at the end reports only
        ' errors raised while this field was built.
        Err.Clear()

        '----------------------------------------------------------------
        ' recipe is not load
        If GetFieldValueRecipe("RID", False) <> IDRecipe And IDRecipe <> "" Then
            ' Loads the requested recipe into the shared cache only when it is not already there;
            ' an empty IDRecipe keeps whatever recipe is cached. The shared ConvertCashRecipe flag
            ' is reset after this quick load.
            Call NacteniReceptuQuick(IDRecipe)
            ConvertCashRecipe = False
        End If
        '----------------------------------------------------------------

        Select Case UCase(Polozka)

            ' Ingredients
            Case "RINGREDIENTS", "RINGREDIENTS0", "RINGREDIENTS1", "RINGREDIENTS2", "RINGREDIENTS0CHECK", "RINGREDIENTST"
                Dim ParticaStart As Long
                Dim Index As Long

                ' An empty ingredient table gives -1 here, so the full-list loops from 0 to -1 do
                ' not run and return "".
                CisleAutora = CashRecipeIngredientsDataTable.Rows.Count - 1
                HtmlPolozkaRecipeString = ""

                If UCase(Polozka) = "RINGREDIENTS" Or UCase(Polozka) = "RINGREDIENTS0" _
Or UCase(Polozka) = "RINGREDIENTS0CHECK" Or UCase(Polozka) = "RINGREDIENTST" Then
                    ParticaStart = 0
                ElseIf UCase(Polozka) = "RINGREDIENTS1" Then
                    ParticaStart = 0
                    ' First half of a two-column layout ends at the rounded midpoint. Math.Round
                    ' rounds halves to even: with 4 rows the last index is 3, 3/2 = 1.5 rounds to
                    ' 2, so rows 0..2 go here.
                    CisleAutora = Math.Round(CisleAutora / 2, 0)
                Else
                    ' Second half starts just after the midpoint used above; with 4 rows it covers
                    ' row 3 only, so the two halves never overlap.
                    ParticaStart = Math.Round(CisleAutora / 2, 0) + 1
                End If

                ' RINGREDIENTST is not in this list, so like RINGREDIENTS1 and RINGREDIENTS2 it
                ' produces table rows, but over the whole ingredient range.
                If UCase(Polozka) = "RINGREDIENTS" Or UCase(Polozka) = "RINGREDIENTS0" _
Or UCase(Polozka) = "RINGREDIENTS0CHECK" Then
                    For Index = ParticaStart To CisleAutora
                        TextPolozky = ""
                        ' Title rows (RISTITLE = 1) are bold section headings and never get a
                        ' checkbox.
                        If GetFieldValueIngredientRecipe("RISTITLE", Index, False) = 1 Then
                            TextBefore = "<B>"
                            TextAfter = "</B>"
                        Else
                            If UCase(Polozka) = "RINGREDIENTS0CHECK" Then
                                ' The row index makes each checkbox id unique within one output,
                                ' and the label's for attribute ties the clickable text to its
                                ' checkbox.
                                TextBefore = "<input type=""checkbox"" id=""check_" & Index & """>&nbsp;<label for=""check_" & Index & """>"
                                TextAfter = "</label>"
                            Else
                                TextBefore = ""
                                TextAfter = ""
                            End If
                        End If

                        ' Every stored value is HTML-encoded before it is joined, so characters
                        ' such as < or & in ingredient text cannot break the markup.
                        If GetFieldValueIngredientRecipe("RCAPTION", Index, False) <> "" Then
                            TextPolozky = TextPolozky & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RCAPTION", Index, False)))
                        End If
                        If GetFieldValueIngredientRecipe("RNOTE", Index, False) <> "" Then
                            TextPolozky = TextPolozky & " " & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RNOTE", Index, False)))
                        End If

                        ' A quantity of "0" means no amount was entered and is left out of the
                        ' line.
                        If GetFieldValueIngredientRecipe("RQUANTITY", Index, False) <> "0" Then
                            TextPolozky = TextPolozky & " " & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RQUANTITY", Index, False))) & " "
                        End If
                        ' The unit is skipped both when empty and when stored as "0".
                        If (GetFieldValueIngredientRecipe("RUNIT", Index, False) <> "" And GetFieldValueIngredientRecipe("RUNIT", Index, False) <> "0") Then
                            TextPolozky = TextPolozky & " " & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RUNIT", Index, False))) & " "
                        End If

                        ' The pieces add spaces around quantity and unit, so Trim decides whether
                        ' the row has real text; rows with nothing to show produce no empty <br>
                        ' line.
                        If Trim(TextPolozky) <> "" Then HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & TextBefore & TextPolozky & TextAfter & "<br>"
                    Next
                Else
                    '===============================================================
                    For Index = ParticaStart To CisleAutora
                        ' Table mode returns only <tr> rows and no <table> element.
                        HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "<tr>" & vbNewLine

                        If GetFieldValueIngredientRecipe("RISTITLE", Index, False) = "1" Then
                            TextBefore = "<strong>"
                            TextAfter = "</strong>"
                        Else
                            TextBefore = ""
                            TextAfter = ""
                        End If

                        'odsazeni ingredienci
                        HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "<td"
                        ' Non-title rows get the ingredients1 class, which the template's CSS can
                        ' use to indent them under their heading.
                        If GetFieldValueIngredientRecipe("RISTITLE", Index, False) <> "1" Then HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & " class=""ingredients1"""
                        HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & ">" & TextBefore & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RCAPTION", Index, False))) & TextAfter
                        If GetFieldValueIngredientRecipe("RNOTE", Index, False) <> "" Then
                            HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "<br><span class=""noteingredients"">" & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RNOTE", Index, False))) & "</span>"
                        End If
                        HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "</td>"
                        ' Only non-title rows get an amount cell: quantity and unit together, or
                        ' an empty ingredients2 cell when the quantity is "0", so every row keeps
                        ' the same column count.
                        If GetFieldValueIngredientRecipe("RISTITLE", Index, False) <> "1" Then
                            If GetFieldValueIngredientRecipe("RQUANTITY", Index, False) <> "0" Then
                                'odsazeni
                                HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "<td"
                                If GetFieldValueIngredientRecipe("RISTITLE", Index, False) <> "1" Then HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & " class=""ingredients2"""
                                HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & ">" & _
                                    WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RQUANTITY", Index, False))) & " " & WebUtility.HtmlEncode(CStr(GetFieldValueIngredientRecipe("RUNIT", Index, False))) & "</td>" & vbNewLine
                            Else
                                'odsazeni
                                HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "<td class=""ingredients2""></td>" & vbNewLine
                            End If

                            HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "</tr>" & vbNewLine
                        Else
                            HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & "<td></td>" & vbNewLine
                        End If

                    Next
                End If

                ' Procedures
            Case "RPROCEDURES", "RPROCEDURES0", "RPROCEDURES25", "RPROCEDURES50", "RPROCEDURES100", "RPROCEDURES200", "RPROCEDURES300", "RPROCEDURES400"

                ' "RPROCEDURES" is 11 characters long, so this takes the size suffix, for example
                ' "300" from RPROCEDURES300.
                CislicePredText = mCIntPlus(Right(Polozka, Len(Polozka) - 11))

                ' A suffix above 20 is passed to GetHtmlFromXML as the size; smaller values, such
                ' as the 0 suffix, fall back to 100.
                If CislicePredText > 20 Then
                    HtmlPolozkaRecipeString = GetHtmlFromXML(GetProceduresFromXML(CStr(GetFieldValueRecipe("RPROCEDURE", False))), False, CislicePredText)
                Else
                    HtmlPolozkaRecipeString = GetHtmlFromXML(GetProceduresFromXML(CStr(GetFieldValueRecipe("RPROCEDURE", False))), False, 100)
                End If

                ' Pictures
            Case "RPICTURE", "RPICTUREAUTHOR", "RPICTURE25", "RPICTURE50", "RPICTURE100", "RPICTURE200", "RPICTURE300", "RPICTURE400", _
                "RPICTUREAUTHOR25", "RPICTUREAUTHOR50", "RPICTUREAUTHOR100", "RPICTUREAUTHOR200", "RPICTUREAUTHOR300", "RPICTUREAUTHOR400", _
                "RPICTURE25_L", "RPICTURE50_L", "RPICTURE100_L", "RPICTURE200_L", "RPICTURE300_L", "RPICTURE400_L", _
                "RPICTUREAUTHOR25_L", "RPICTUREAUTHOR50_L", "RPICTUREAUTHOR100_L", "RPICTUREAUTHOR200_L", "RPICTUREAUTHOR300_L", "RPICTUREAUTHOR400_L", _
                "RPICTURE25_R", "RPICTURE50_R", "RPICTURE100_R", "RPICTURE200_R", "RPICTURE300_R", "RPICTURE400_R", _
                "RPICTUREAUTHOR25_R", "RPICTUREAUTHOR50_R", "RPICTUREAUTHOR100_R", "RPICTUREAUTHOR200_R", "RPICTUREAUTHOR300_R", "RPICTUREAUTHOR400_R"

                ' Optional align attribute for the img tag, set from a trailing _L or _R.
                Dim Align As String = ""

                If Right(UCase(Polozka), 2) = "_L" Or Right(UCase(Polozka), 2) = "_R" Then
                    If Right(UCase(Polozka), 2) = "_L" Then
                        Align = " align=""left"""
                    Else
                        Align = " align=""right"""
                    End If

                    ' The _L or _R suffix is removed after the alignment is read. For example
                    ' RPICTURE200_R becomes RPICTURE200 with align="right". Polozka is ByVal, so
                    ' the caller's value is unchanged.
                    Polozka = Left(Polozka, Len(Polozka) - 2)
                End If

                If UCase(Polozka) = "RPICTURE" Or UCase(Polozka) = "RPICTURE25" Or UCase(Polozka) = "RPICTURE50" Or UCase(Polozka) = "RPICTURE100" Or UCase(Polozka) = "RPICTURE200" Or UCase(Polozka) = "RPICTURE300" Or UCase(Polozka) = "RPICTURE400" Then

                    ' RPICTURE holds only a file name; the file itself is looked up under
                    ' PicturesPath in the Main folder.
                    ImagesType = CStr(GetFieldValueRecipe("RPICTURE", False))

                    If ConvertOutput Then
                        ' "RPICTURE" is 8 characters, so the remaining text is the requested size,
                        ' such as 200.
                        CislicePredText = mCIntPlus(Right(Polozka, Len(Polozka) - 8))

                        If CislicePredText > 20 Then
                            If GetFieldValueRecipe("RPICTURE", False) <> "" Then

                                ' The file is checked on disk before it is resized, and a missing
                                ' file shows the nopicture.png placeholder instead of a broken
                                ' image.
                                If File.Exists(App.PicturesPath & "\Main\" & ImagesType) Then
                                    ImagesSize = mHtmlResizePicture(App.PicturesPath & "\Main\" & ImagesType, CislicePredText)

                                    HtmlPolozkaRecipeString = "<img border=""0"" src=""file:///" & ReplacedString(App.PicturesPath, "\", "/") & "/Main/" & WebUtility.HtmlEncode(ImagesType) & """ width=""" & ImagesSize(0) & """ height=""" & ImagesSize(1) & """" & Align & ">"
                                Else
                                    HtmlPolozkaRecipeString = "<img border=""0"" src=""file:///" & ReplacedString(App.PathApplicationData, "\", "/") & "/Templates/Files/nopicture.png""" & Align & ">"
                                End If
                            Else
                                HtmlPolozkaRecipeString = ""
                            End If
                        Else
                            ' Without a size above 20, the whole path goes to mValidPicture and
                            ' its result is returned as-is.
                            HtmlPolozkaRecipeString = mValidPicture(App.PicturesPath & "\Main\" & ImagesType)
                        End If
                    Else
                        ' Raw mode returns only the stored file name, without checking that the
                        ' file exists.
                        HtmlPolozkaRecipeString = ImagesType
                    End If

                ElseIf UCase(Polozka) = "RPICTUREAUTHOR" Or UCase(Polozka) = "RPICTUREAUTHOR25" Or UCase(Polozka) = "RPICTUREAUTHOR50" Or UCase(Polozka) = "RPICTUREAUTHOR100" Or UCase(Polozka) = "RPICTUREAUTHOR200" Or UCase(Polozka) = "RPICTUREAUTHOR300" Or UCase(Polozka) = "RPICTUREAUTHOR400" Then

                    ImagesType = CStr(GetFieldValueRecipe("RPICTUREAUTHOR", False))

                    If ConvertOutput Then
                        ' "RPICTUREAUTHOR" is 14 characters, so the remainder is the size suffix.
                        CislicePredText = mCIntPlus(Right(Polozka, Len(Polozka) - 14))

                        If CislicePredText > 20 Then
                            If ImagesType <> "" Then
                                ' Unlike the main picture, a missing author picture gives an empty
                                ' string rather than a placeholder image.
                                If File.Exists(App.PicturesPath & "\Author\" & ImagesType) Then

                                    ImagesSize = mHtmlResizePicture(App.PicturesPath & "\Author\" & ImagesType, CislicePredText)

                                    HtmlPolozkaRecipeString = "<img border=""0"" src=""file:///" & ReplacedString(App.PicturesPath, "\", "/") & "/Author/" & WebUtility.HtmlEncode(ImagesType) & """ width=""" & ImagesSize(0) & """ height=""" & ImagesSize(1) & """" & Align & ">"
                                Else
                                    HtmlPolozkaRecipeString = ""
                                End If
                            Else
                                HtmlPolozkaRecipeString = ""
                            End If
                        Else
                            HtmlPolozkaRecipeString = mValidPicture(App.PicturesPath & "\Author\" & ImagesType)
                        End If
                    Else
                        ' In raw mode the author file name is returned only if Dir finds the file,
                        ' so templates can test for an empty result.
                        If Dir(App.PicturesPath & "\Author\" & ImagesType, vbNormal) <> "" Then
                            HtmlPolozkaRecipeString = ImagesType
                        Else
                            HtmlPolozkaRecipeString = ""
                        End If
                    End If
                End If

                ' Program version with logo
            Case "REKVERSION"
                ' Builds the logo image and a Major.Minor.Build version string from the running
                ' assembly's version.
                HtmlPolozkaRecipeString = "<img border=""0"" src=""file:///" & App.Path & "\Logo.jpg"" align=""absmiddle""> v. " & CStr(My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build)

                ' Path
            Case "RPATH"
                HtmlPolozkaRecipeString = App.PathApplicationData
                ' App.Path
            Case "RAPPPATH"
                HtmlPolozkaRecipeString = App.Path

                ' Size of Picture
            Case "RSIZE"
                HtmlPolozkaRecipeString = App.TemplateMasterSize

                ' Country
            Case "RCOUNTRY"
                If ConvertOutput Then
                    ' The display form converts the stored country ID to its name through
                    ' eIDToCountry; raw mode returns the ID itself.
                    HtmlPolozkaRecipeString = eIDToCountry(CInt(GetFieldValueRecipe("RCOUNTRY_ID", False)), False)
                Else
                    HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RCOUNTRY_ID", False))
                End If

                ' Category
            Case "RCATEGORY"
                If ConvertOutput Then
                    ' Display form joins category names with ", " and shows "?" when the recipe
                    ' has none; raw mode uses a plain comma separator and no placeholder.
                    HtmlPolozkaRecipeString = GetCategories(False, True, ", ", False)
                    If HtmlPolozkaRecipeString = "" Then HtmlPolozkaRecipeString = "?"
                Else
                    HtmlPolozkaRecipeString = GetCategories(False, False, ",", False)
                End If
            Case "RCATEGORYLINK"
                If ConvertOutput Then
                    ' Same as RCATEGORY, but the last GetCategories argument is True.
                    HtmlPolozkaRecipeString = GetCategories(False, True, ", ", True)
                    If HtmlPolozkaRecipeString = "" Then HtmlPolozkaRecipeString = "?"
                Else
                    HtmlPolozkaRecipeString = GetCategories(False, False, ",", True)
                End If


                ' Subcategory
            Case "RSUBCATEGORY"
                If ConvertOutput Then
                    ' eIDToSubCategory gives the display form; raw mode returns the stored
                    ' subcategory ID.
                    HtmlPolozkaRecipeString = eIDToSubCategory(CStr(GetFieldValueRecipe("RSUBCATEGORY_ID", False)))
                Else
                    HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RSUBCATEGORY_ID", False))
                End If

                ' RSUBCATEGORYNUMBER
            Case "RSUBCATEGORYNUMBER"
                ' Always the raw subcategory ID, whatever ConvertOutput is.
                HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RSUBCATEGORY_ID", False))

                ' Date
            Case "RDATE"
                ' The date is stored as an integer and converted for display by eIntegerToDate.
                HtmlPolozkaRecipeString = eIntegerToDate(CInt(GetFieldValueRecipe("RDATE", False)))

                ' Note
            Case "RNOTE"
                ' The note is encoded before the line breaks become <br>; doing it the other way
                ' round would escape the inserted tags as text.
                HtmlPolozkaRecipeString = ReplacedString(WebUtility.HtmlEncode(CStr(GetFieldValueRecipe("RNOTE", False))), vbNewLine, "<br>")

                ' Is note
            Case "RISNOTE"
                ' Returns a "0"/"1" flag so a template can tell whether a note is present; a note
                ' made only of whitespace counts as absent.
                If Trim(CStr(GetFieldValueRecipe("RNOTE", False))) = "" Then
                    HtmlPolozkaRecipeString = "0"
                Else
                    HtmlPolozkaRecipeString = "1"
                End If

                ' Time
            Case "RTIME"
                ' Stored cooking time; a value of 0 gives an empty result and skips the
                ' conversion.
                ImagesType = CStr(GetFieldValueRecipe("RTIME", False))

                If ImagesType = 0 Then
                    HtmlPolozkaRecipeString = ""
                Else
                    StextMerny = ""
                    TextBefore = ""

                    ' TextBefore and StextMerny start empty and are read back after this call as
                    ' the hour and minute parts.
                    GF_ConvertTime(TextBefore, StextMerny, CInt(ImagesType))

                    ' A zero part is left out, and &nbsp; keeps each number with its unit. For
                    ' example, 0 hours and 45 minutes gives "45&nbsp;min".
                    If CDbl(TextBefore) > 0 Then HtmlPolozkaRecipeString = TextBefore & "&nbsp;h " ' h
                    If CDbl(StextMerny) > 0 Then HtmlPolozkaRecipeString = HtmlPolozkaRecipeString & StextMerny & "&nbsp;min" ' min

                End If

                ' User field 1 item
            Case "RUSERITEM1"
                ' The stored item ID and the field number 1 to 3 together pick the text of that
                ' user-defined field item.
                HtmlPolozkaRecipeString = mConvertUserFieldToStr(CInt(GetFieldValueRecipe("RUSERITEM1_ID", False)), 1)

                ' User field 2 item
            Case "RUSERITEM2"
                HtmlPolozkaRecipeString = mConvertUserFieldToStr(CInt(GetFieldValueRecipe("RUSERITEM2_ID", False)), 2)

                ' User field 3 item
            Case "RUSERITEM3"
                HtmlPolozkaRecipeString = mConvertUserFieldToStr(CInt(GetFieldValueRecipe("RUSERITEM3_ID", False)), 3)

                ' User field visible
            Case "RSHOWUSERITEM1"
                ' Visibility flags are returned as numeric text through mBoolToInt, for use in
                ' template conditions.
                HtmlPolozkaRecipeString = CStr(mBoolToInt(App.UserFieldDefVisible1))

                ' User field visible
            Case "RSHOWUSERITEM2"
                HtmlPolozkaRecipeString = CStr(mBoolToInt(App.UserFieldDefVisible2))

                ' User field visible
            Case "RSHOWUSERITEM3"
                HtmlPolozkaRecipeString = CStr(mBoolToInt(App.UserFieldDefVisible3))

                ' User field 1 name
            Case "RUSERITEMNAME1"
                HtmlPolozkaRecipeString = App.UserFieldDefName1

                ' User field 2 name
            Case "RUSERITEMNAME2"
                HtmlPolozkaRecipeString = App.UserFieldDefName2

                ' User field 3 name
            Case "RUSERITEMNAME3"
                HtmlPolozkaRecipeString = App.UserFieldDefName3

                ' TAGs
            Case "RTAG"
                ' Tags of the cached recipe are joined with ", "; RTAGLINK differs only in passing
                ' True as the last GetTags argument.
                HtmlPolozkaRecipeString = UnSplit(GetTags(CStr(GetFieldValueRecipe("RID", False)), False, "A.rText", False), ", ")

            Case "RTAGLINK"
                HtmlPolozkaRecipeString = UnSplit(GetTags(CStr(GetFieldValueRecipe("RID", False)), False, "A.rText", True), ", ")

                ' Energy value
            Case "RENERGYVALUE1"
                ' RBODYCOUNT is the number of portions; nutrition values are stored for the whole
                ' recipe.
                ImagesType = CStr(GetFieldValueRecipe("RBODYCOUNT", False))
                If CDbl(ImagesType) > 0 Then
                    ' A positive portion count gives a per-portion value rounded to a whole
                    ' number, with halves rounded to even: 1250 over 4 portions is 312.5, shown as
                    ' 312. Otherwise the whole-recipe value is returned.
                    HtmlPolozkaRecipeString = CStr(Math.Round(GetFieldValueRecipe("RENERGYVALUE", False) / ImagesType, 0))
                Else
                    HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RENERGYVALUE", False))
                End If

                ' Proteins
            Case "RPROTEIN1"
                ImagesType = CStr(GetFieldValueRecipe("RBODYCOUNT", False))
                If CDbl(ImagesType) > 0 Then
                    HtmlPolozkaRecipeString = CStr(Math.Round(GetFieldValueRecipe("RPROTEIN", False) / ImagesType, 0))
                Else
                    HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RPROTEIN", False))
                End If

                ' Carbohydrate
            Case "RCARBOHYDRATE1"
                ImagesType = CStr(GetFieldValueRecipe("RBODYCOUNT", False))
                If CDbl(ImagesType) > 0 Then
                    HtmlPolozkaRecipeString = CStr(Math.Round(GetFieldValueRecipe("RCARBOHYDRATE", False) / ImagesType, 0))
                Else
                    HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RCARBOHYDRATE", False))
                End If

                ' Fats
            Case "RFATS1"
                ImagesType = CStr(GetFieldValueRecipe("RBODYCOUNT", False))
                If CDbl(ImagesType) > 0 Then
                    HtmlPolozkaRecipeString = CStr(Math.Round(GetFieldValueRecipe("RFATS", False) / ImagesType, 0))
                Else
                    HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe("RFATS", False))
                End If

                ' Unit
            Case "RUNIT"
                ImagesType = CStr(GetFieldValueRecipe("RUNIT", False))
                ' An empty unit is replaced by the localized text MAI00155, but only when a
                ' portion count is set.
                If ImagesType = "" And GetFieldValueRecipe("RBODYCOUNT", False) > 0 Then
                    ImagesType = Lng("MAI00155")
                End If
                HtmlPolozkaRecipeString = ImagesType

            Case Else
                ' Any other name is read directly as the recipe field with that upper-cased name,
                ' so plain fields need no case of their own.
                HtmlPolozkaRecipeString = CStr(GetFieldValueRecipe(UCase(Polozka), False))

        End Select


        ' Assigned once after the Select, so every branch passes through the error check below.
        HtmlPolozkaRecipe = HtmlPolozkaRecipeString

        ' Any error number still set is shown once with the ERR00007 message and code ERFU94066,
        ' then cleared. The value built so far is still returned.
        If Err.Number <> 0 Then
            ShowError(Lng("ERR00007"), "ERFU94066", Err.Description, CStr(Err.LastDllError), CStr(Err.Number))
            Err.Clear()
        End If
    End Function


End Module
