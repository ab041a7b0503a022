' Builds XML fragments for a nutrition entry, a menu and a recipe by concatenating strings. Free
' text goes into CDATA sections, and other values are written as they come. The nutrition fragment
' comes from GetIngredientInNutrition, which queries over myConnection: first the NUTRITION table
' by name, then the NUTRITIONLINK mapping. The menu and recipe generators first call their
' loaders, NacteniMenuQuick or NacteniReceptuQuick. They then read header fields through
' GetFieldValueMenu or GetFieldValueRecipe and walk the module's cached DataTables for categories,
' menu rows and ingredients. The recipe generator also returns the picture names it found through
' a ByRef array.
Imports System.Xml
Imports System.Management
Imports System.Security.Cryptography
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports VB = Microsoft.VisualBasic
Imports FirebirdSql.Data.FirebirdClient

Partial Module Functions


#Region "Export and Import"
    ''' <summary>
    ''' Returns RNAME, RENERGY, RPROTEIN, RCARBOHYDRATE, RFATS and RPIECEOF of the NUTRITION row
    ''' named mName or, when there is none, of the row NUTRITIONLINK links to the ingredient caption
    ''' mName; six empty strings when neither exists. Every caller passes 0 and "" for the last two
    ''' arguments, which are not used.
    ''' </summary>
    Public Function GetIngredientInNutrition(ByVal mName As String, ByVal mNotUsed As Integer, ByVal mNotUsedText As String) As String()
        ' Starts as six empty strings, so a failed connection or a missing row still yields a full
        ' six-element array that callers can index.
        Dim mRes() As String = New String() {"", "", "", "", "", ""}
        ' Both queries select the same six columns in the same order, so one read loop can fill
        ' mRes from either.
        Dim mSQL() As String = New String() {"SELECT RNAME, RENERGY, RPROTEIN, RCARBOHYDRATE, RFATS, RPIECEOF FROM NUTRITION WHERE RNAME = @mName", _
                                             "SELECT N.RNAME, N.RENERGY, N.RPROTEIN, N.RCARBOHYDRATE, N.RFATS, N.RPIECEOF FROM NUTRITIONLINK L INNER JOIN NUTRITION N ON N.RNAME = L.NUTRITION_NAME WHERE L.INGREDIENTS_CAPTION = @mName"}
        If OpenSQLConnection() Then
            For i As Integer = 0 To 1
                ' The link query runs only while RNAME is still empty, so a direct NUTRITION match
                ' wins. A direct match whose RNAME trims to empty also lets the link query run.
                If mRes(0) = "" Then
                    Using mCommand As New FbCommand(mSQL(i), myConnection)
                        ' Names are written through SaveField, so the value is cleaned the same way.
                        mCommand.Parameters.AddWithValue("@mName", CleanString(mName))
                        Using mReader As FbDataReader = mCommand.ExecuteReader()
                            If mReader.Read() Then
                                For j As Integer = 0 To 5
                                    ' Only the first returned row is read. Values are trimmed, so
                                    ' "Apple   " comes back as "Apple".
                                    mRes(j) = Trim(mReader(j).ToString)
                                Next
                            End If
                        End Using
                    End Using
                End If
            Next
        End If
        ' Column order is fixed: 0 name, 1 energy, 2 protein, 3 carbohydrate, 4 fats, 5 piece-of.
        ' eXMLNutritionGenerate relies on these positions.
        Return mRes
    End Function

    Public Function eXMLNutritionGenerate(ByVal mrID As String) As String
        Dim NutritionList() As String
        Dim mRes As String

        NutritionList = GetIngredientInNutrition(mrID, 0, "")
        ' An empty name means neither lookup matched, and the result is then an empty string
        ' rather than an empty element.
        If NutritionList(0) <> "" Then
            mRes = "<Nutrition>"
            ' Only the name goes into CDATA. The five other values are written as plain element
            ' text exactly as trimmed, so energy "250" gives <Energy>250</Energy>.
            mRes = mRes & "<Name><![CDATA[" & NutritionList(0) & "]]></Name>"

            mRes = mRes & "<Energy>" & NutritionList(1) & "</Energy>"
            mRes = mRes & "<Protein>" & NutritionList(2) & "</Protein>"
            mRes = mRes & "<Carbohydrate>" & NutritionList(3) & "</Carbohydrate>"
            mRes = mRes & "<Fats>" & NutritionList(4) & "</Fats>"
            mRes = mRes & "<PieceOf>" & NutritionList(5) & "</PieceOf>"
            mRes = mRes & "</Nutrition>"
        Else
            mRes = ""
        End If

        Return mRes
    End Function
    ''' <summary>
    ''' Produces a single &lt;Menu&gt; element. With ExportedToWeb the header fields sit directly
    ''' under it; otherwise they are wrapped in &lt;Heading&gt;.
    ''' </summary>
    Public Function eXMLMenuGenerate(ByVal mrID As String, Optional ByVal ExportedToWeb As Boolean = False) As String
        'vyuziva se pro webove stranky

        Dim mRes As String
        Dim I As Integer
        Dim mPom As String = ""

        Dim mRecipesInMenu(,) As String

        ' Every GetFieldValueMenu call and every read of the cached category and row tables below
        ' comes after this call for mrID.
        NacteniMenuQuick(mrID)

        mRes = "<Menu>"
        If Not ExportedToWeb Then
            mRes = mRes & "<Heading>"
        End If
        mRes = mRes & "<ID>" & GetFieldValueMenu("RID") & "</ID>" & _
                      "<Owner_ID>" & GetFieldValueMenu("ROWNER_ID") & "</Owner_ID>" & _
                      "<SubCategory_ID>" & GetFieldValueMenu("RSUBCATEGORY_ID") & "</SubCategory_ID>" & _
                      "<Name><![CDATA[" & GetFieldValueMenu("RNAME") & "]]></Name>" & _
                      "<Time>" & GetFieldValueMenu("RTIME") & "</Time>" & _
                      "<Date>" & GetFieldValueMenu("RDATE") & "</Date>" & _
                      "<Difficulty>" & GetFieldValueMenu("RDIFFICULTY") & "</Difficulty>" & _
                      "<Check>" & mCInt(GetFieldValueMenu("RCHECK")) & "</Check>" & _
                      "<Rating>" & GetFieldValueMenu("RRATING") & "</Rating>" & _
                      "<EnergyValue>" & GetFieldValueMenu("RENERGYVALUE") & "</EnergyValue>" & _
                      "<Protein>" & GetFieldValueMenu("RPROTEIN") & "</Protein>" & _
                      "<CarboHydrate>" & GetFieldValueMenu("RCARBOHYDRATE") & "</CarboHydrate>" & _
                      "<Fats>" & GetFieldValueMenu("RFATS") & "</Fats>"
        ' For the web, CRLF line breaks in the note become "<br>" inside the CDATA. Otherwise the
        ' note is written unchanged.
        If ExportedToWeb Then
            mRes = mRes & "<Note><![CDATA[" & ReplacedString(GetFieldValueMenu("RNOTE"), vbCrLf, "<br>") & "]]></Note>"
        Else
            mRes = mRes & "<Note><![CDATA[" & GetFieldValueMenu("RNOTE") & "]]></Note>"
        End If
        mRes = mRes & "<Pack>" & GetFieldValueMenu("RPACK") & "</Pack>"

        ' When App.EKAdmin is set, the per-user fields (sending, status, verifying, favourite and
        ' the three user items) are left out, and so are the categories below.
        If Not App.EKAdmin Then
            mRes = mRes & "<Sending>" & mCInt(GetFieldValueMenu("RSENDING")) & "</Sending>" & _
                          "<Status>" & GetFieldValueMenu("RSTATUS") & "</Status>" & _
                          "<Verifing>" & mCInt(GetFieldValueMenu("RVERIFING")) & "</Verifing>" & _
                          "<Favourite>" & mCInt(GetFieldValueMenu("RFAVOURITE")) & "</Favourite>" & _
                          "<UserItem1_ID>" & GetFieldValueMenu("RUSERITEM1_ID") & "</UserItem1_ID>" & _
                          "<UserItem2_ID>" & GetFieldValueMenu("RUSERITEM2_ID") & "</UserItem2_ID>" & _
                          "<UserItem3_ID>" & GetFieldValueMenu("RUSERITEM3_ID") & "</UserItem3_ID>"
        End If

        ' Closes the Heading opened under the same condition, so the two tests must stay in step.
        If Not ExportedToWeb Then
            mRes = mRes & "</Heading>"
        End If

        'kategorie zpracovat
        If Not App.EKAdmin Then
            ' Each non-blank RCATEGORY_ID becomes its own <Categories> element holding one <ID>. A
            ' menu in categories 3 and 7 yields two sibling elements, and blank IDs are skipped.
            For I = 0 To CashMenuCategoriesDataTable.Rows.Count - 1
                mPom = Trim(CashMenuCategoriesDataTable.Rows(I).Item("RCATEGORY_ID").ToString)
                If mPom <> "" Then
                    mRes = mRes & "<Categories><ID>" & mPom & "</ID></Categories>"
                End If
            Next
        End If

        ' Single quotes in the menu ID are doubled so the ID stays a valid SQL string literal.
        mRecipesInMenu = SelectSQLArrayExpanded("SELECT RID, RRECIPE_ID FROM DININGMENUROWS WHERE RPARENT_ID = '" & Replace(GetFieldValueMenu("RID") & "", "'", "''") & "'")

        'napnim jednotlive recepty
        For I = 0 To CashMenuRowDataTable.Rows.Count - 1
            ' Writes one <Recipes> element per cached menu row, each carrying the menu's own RID
            ' as Parent_ID. Three rows give three elements.
            mRes = mRes & "<Recipes>" &
                    "<ID>" & CashMenuRowDataTable.Rows(I).Item("RID").ToString & "</ID>" &
                    "<Parent_ID>" & GetFieldValueMenu("RID") & "</Parent_ID>" &
                    "<List>" & CashMenuRowDataTable.Rows(I).Item("RLIST").ToString & "</List>" &
                    "<Recipe_ID>" & CashMenuRowDataTable.Rows(I).Item("RRECIPE_ID").ToString & "</Recipe_ID>" &
                    "</Recipes>"
        Next

        mRes = mRes & "</Menu>"

        eXMLMenuGenerate = mRes

    End Function

    ''' <summary>
    ''' Produces one &lt;Recipe&gt; element for mrID. It resets mPictureList to hold the non-empty
    ''' RPICTURE and RPICTUREAUTHOR names, in that order.
    ''' </summary>
    Public Function nkXMLRecipeGenerate(ByVal mrID As String, ByRef mPictureList() As String) As String
        'vytvori XML a vrati list seznam pictures
        Dim I, J As Integer
        Dim mRes As String
        Dim mNewIngredients As String = ""
        ' The array always has at least one slot. When both picture fields are empty that slot
        ' stays Nothing, so a length of one does not by itself mean a picture was found.
        ReDim mPictureList(0)
        J = 0

        ' Every GetFieldValueRecipe and GetFieldValueIngredientRecipe read below comes after this
        ' call for mrID.
        NacteniReceptuQuick(mrID)

        GetFieldValueRecipe("RUNIT", False)

        mRes = ""
        ' Text fields go into CDATA and flag fields pass through CInt, while Favourite and IsBio
        ' are written as returned.
        mRes = "<Recipe>" &
                "<ID>" & GetFieldValueRecipe("RID", False) & "</ID>" &
                "<Status>" & GetFieldValueRecipe("RSTATUS", False) & "</Status>" &
                "<Owner_ID>" & GetFieldValueRecipe("ROWNER_ID", False) & "</Owner_ID>" &
                "<Category_ID>" & GetFieldValueRecipe("RCATEGORY_ID", False) & "</Category_ID>" &
                "<SubCategory_ID>" & GetFieldValueRecipe("RSUBCATEGORY_ID", False) & "</SubCategory_ID>" &
                "<Name><![CDATA[" & GetFieldValueRecipe("RNAME", False) & "]]></Name>" &
                "<BodyCount>" & GetFieldValueRecipe("RBODYCOUNT", False) & "</BodyCount>" &
                "<Unit><![CDATA[" & GetFieldValueRecipe("RUNIT", False) & "]]></Unit>" &
                "<NoConversion>" & CInt(GetFieldValueRecipe("RNOCONVERSION", False)) & "</NoConversion>" &
                "<Rating>" & GetFieldValueRecipe("RRATING", False) & "</Rating>" &
                "<Time>" & GetFieldValueRecipe("RTIME", False) & "</Time>" &
                "<Difficulty>" & GetFieldValueRecipe("RDIFFICULTY", False) & "</Difficulty>" &
                "<Verifing>" & CInt(GetFieldValueRecipe("RVERIFING", False)) & "</Verifing>" &
                "<Check>" & CInt(GetFieldValueRecipe("RCHECK", False)) & "</Check>" &
                "<Sending>" & CInt(GetFieldValueRecipe("RSENDING", False)) & "</Sending>" &
                "<IsErrorRecipe>" & CInt(GetFieldValueRecipe("RISERRORRECIPE", False)) & "</IsErrorRecipe>" &
                "<Picture><![CDATA[" & GetFieldValueRecipe("RPICTURE", False) & "]]></Picture>" &
                "<Note><![CDATA[" & GetFieldValueRecipe("RNOTE", False) & "]]></Note>" &
                "<Favourite>" & GetFieldValueRecipe("RFAVOURITE", False) & "</Favourite>" &
                "<IsBio>" & GetFieldValueRecipe("RISBIO", False) & "</IsBio>" &
                "<Date>" & GetFieldValueRecipe("RDATE", False) & "</Date>" &
                "<Country_ID>" & GetFieldValueRecipe("RCOUNTRY_ID", False) & "</Country_ID>" &
                "<IsOnlineRecipe>" & CInt(GetFieldValueRecipe("RISONLINERECIPE", False)) & "</IsOnlineRecipe>" &
                "<SearchText><![CDATA[" & GetFieldValueRecipe("RSEARCHTEXT", False) & "]]></SearchText>" &
                "<Author><![CDATA[" & GetFieldValueRecipe("RAUTHOR", False) & "]]></Author>" &
                "<PictureAuthor><![CDATA[" & GetFieldValueRecipe("RPICTUREAUTHOR", False) & "]]></PictureAuthor>" &
                "<Www><![CDATA[" & GetFieldValueRecipe("RWWW", False) & "]]></Www>" &
                "<Pack>" & GetFieldValueRecipe("RPACK", False) & "</Pack>" &
                "<Language>" & GetFieldValueRecipe("RLANGUAGE", False) & "</Language>" &
                "<UserItem1_ID>" & GetFieldValueRecipe("RUSERITEM1_ID", False) & "</UserItem1_ID>" &
                "<UserItem2_ID>" & GetFieldValueRecipe("RUSERITEM2_ID", False) & "</UserItem2_ID>" &
                "<UserItem3_ID>" & GetFieldValueRecipe("RUSERITEM3_ID", False) & "</UserItem3_ID>"
        ' J counts the names stored so far and is the next free index; the main picture always
        ' takes slot 0.
        If GetFieldValueRecipe("RPICTURE", False) <> "" Then
            mPictureList(0) = GetFieldValueRecipe("RPICTURE", False)
            J = J + 1
        End If
        ' With no main picture J is still 0, so ReDim Preserve keeps one slot and the author
        ' picture lands in slot 0. With both set, the list becomes {picture, author picture}.
        If GetFieldValueRecipe("RPICTUREAUTHOR", False) <> "" Then
            ReDim Preserve mPictureList(J)
            mPictureList(J) = GetFieldValueRecipe("RPICTUREAUTHOR", False)
            J = J + 1
        End If

        mNewIngredients = ""
        ' Flattens the ingredients into one HTML string in table order, each entry followed by
        ' "<br>".
        For I = 0 To CashRecipeIngredientsDataTable.Rows.Count - 1
            ' Title rows print only the caption, in bold with a colon, such as
            ' "<b>Dough:</b><br>", and skip quantity, unit and note.
            If GetFieldValueIngredientRecipe("RISTITLE", I, False) Then
                mNewIngredients = mNewIngredients & "<b>" & GetFieldValueIngredientRecipe("RCAPTION", I, False) & ":</b><br>"
            Else
                ' A quantity whose text is "0" prints only caption and note: caption "salt" and
                ' note "to taste" give "salt to taste<br>".
                If CStr(GetFieldValueIngredientRecipe("RQUANTITY", I, False)) = "0" Then
                    'tady jen caption a poznamka
                    mNewIngredients = mNewIngredients & Trim(GetFieldValueIngredientRecipe("RCAPTION", I, False) & " " & GetFieldValueIngredientRecipe("RNOTE", I, False)) & "<br>"
                Else
                    ' Quantity with unit, and caption with note, are trimmed as pairs so an empty
                    ' unit or note leaves no stray space. For example, 200, "g", "flour" and an
                    ' empty note give "200 g flour<br>".
                    mNewIngredients = mNewIngredients & Trim(GetFieldValueIngredientRecipe("RQUANTITY", I, False) & " " & GetFieldValueIngredientRecipe("RUNIT", I, False)) & " " & Trim(GetFieldValueIngredientRecipe("RCAPTION", I, False) & " " & GetFieldValueIngredientRecipe("RNOTE", I, False)) & "<br>"
                End If
            End If
        Next I

        ' The loop ends every entry, including the last, with "<br>", the same separator passed to
        ' RemoveLastSeparator here. The whole list then goes into one CDATA section.
        mNewIngredients = RemoveLastSeparator(mNewIngredients, "<br>")
        mRes = mRes & "<Ingredients><![CDATA[" & mNewIngredients & "]]></Ingredients>"


        ' The stored RPROCEDURE value goes through GetProceduresFromXML and then GetHtmlFromXML.
        ' The resulting HTML is wrapped in CDATA as the last child before </Recipe>.
        mRes = mRes & "<Procedures><![CDATA[" & GetHtmlFromXML(GetProceduresFromXML(GetFieldValueRecipe("RPROCEDURE", False)), True, 100) & "]]></Procedures>"
        mRes = mRes & "</Recipe>"

        nkXMLRecipeGenerate = mRes
    End Function


#End Region
End Module
