' Builds one recipe as an XML string and, along the way, sends out the picture files the recipe
' refers to. It reads the recipe's fields through GetFieldValueRecipe, its ingredients through
' GetFieldValueIngredientRecipe, and its categories from CashRecipeCategoriesDataTable, all after
' NacteniReceptuQuick(mrID) has run. When App.EKAdmin is off, pictures are uploaded with
' xGlobal.mUploadXMLRecipeFile. When it is on, they are copied into Temp\~1 subfolders.
' ExportedToWeb changes the output shape: there is no Heading wrapper, the note and procedure
' become HTML, the ingredients collapse into one HTML block, and the main picture is copied into
' SendRecipes with a preview.
Imports elbeVio.SharedLibrary
Imports System.Xml
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Management
Imports System.Web.HttpUtility

Partial Module Functions

    'Generuje Xml s recepty
    'z mrID rId jednoho pro export nebo rIDs s carkama return Xml generován
    'mPictureList, pole názvů obrázků receptu - musí být predefinováno do dimenze! (poresi REMOTE_UTF_BUG)
    Public Function eXMLRecipeGenerate(mrID As String, ByRef mPictureList() As String, Optional ExportedToWeb As Boolean = False) As String

        'lokální proměné - výstup
        Dim varReturn As String

        'lokální proměné 
        Dim i As Integer
        ' The function returns the finished XML text and also copies or uploads files as a side
        ' effect, so calling it twice repeats those transfers.
        Dim w As Integer
        Dim varXML As String
        Dim varProcedure() As Main.Procedure
        Dim varIngredient As String
        Dim varCategory As String = "" '20101014 vrací kategorii receptu kvůli piktogramům BIO

        Dim varUnitPosition As Integer = 0

        varIngredient = ""
        'kvůli obrázkům
        CreateAdresar(App.PathApplicationData & "\Temp\~1\Procedure")

        'vrácení textu
        varReturn = ""
        ''načtení dat receptu
        NacteniReceptuQuick(mrID)

        ' Every later fragment is appended to this string in document order, and the root element
        ' opened here is closed at the end; the field reads below all happen after the
        ' NacteniReceptuQuick(mrID) call.
        varXML = "<Recipe>"
        'heading
        If (ExportedToWeb = False) Then varXML = varXML & "<Heading>"
        ' Free-text fields go inside CDATA so characters such as & and < need no escaping, while
        ' IDs and numbers are written as they are and flag fields pass through mCInt first.
        varXML = varXML & "<ID>" & GetFieldValueRecipe("RID") & "</ID>" & _
        "<Owner_ID>" & GetFieldValueRecipe("ROWNER_ID") & "</Owner_ID>" & _
        "<SubCategory_ID>" & GetFieldValueRecipe("RSUBCATEGORY_ID") & "</SubCategory_ID>" & _
        "<Name><![CDATA[" & GetFieldValueRecipe("RNAME") & "]]></Name>" & _
        "<BodyCount>" & GetFieldValueRecipe("RBODYCOUNT") & "</BodyCount>" & _
        "<Unit><![CDATA[" & GetFieldValueRecipe("RUNIT") & "]]></Unit>" & _
        "<NoConversion>" & mCInt(GetFieldValueRecipe("RNOCONVERSION")) & "</NoConversion>" & _
        "<Time>" & GetFieldValueRecipe("RTIME") & "</Time>" & _
        "<Difficulty>" & GetFieldValueRecipe("RDIFFICULTY") & "</Difficulty>" & _
        "<Check>" & mCInt(GetFieldValueRecipe("RCHECK")) & "</Check>" & _
        "<Rating>" & GetFieldValueRecipe("RRATING") & "</Rating>" & _
        "<IsErrorRecipe>" & mCInt(GetFieldValueRecipe("RISERRORRECIPE")) & "</IsErrorRecipe>" & _
        "<Picture><![CDATA[" & GetFieldValueRecipe("RPICTURE") & "]]></Picture>" & _
        "<Video><![CDATA[" & GetFieldValueRecipe("RVIDEO") & "]]></Video>"

        'note
        If (ExportedToWeb) Then
            ' For the web, each vbNewLine in the note becomes <br> so the line breaks survive as
            ' HTML; the CDATA section keeps that markup from being parsed as XML.
            varXML = varXML & "<Note><![CDATA[" & ReplacedString(GetFieldValueRecipe("RNOTE"), vbNewLine, "<br>") & "]]></Note>"
        Else
            ' Outside web export the note keeps its original line breaks.
            varXML = varXML & "<Note><![CDATA[" & GetFieldValueRecipe("RNOTE") & "]]></Note>"
        End If

        varXML = varXML & "<IsBio>" & mCInt(GetFieldValueRecipe("RISBIO")) & "</IsBio>" & _
        "<Date>" & GetFieldValueRecipe("RDATE") & "</Date>" & _
        "<Country_ID>" & GetFieldValueRecipe("RCOUNTRY_ID") & "</Country_ID>" & _
        "<IsOnlineRecipe>" & mCInt(GetFieldValueRecipe("RISONLINERECIPE")) & "</IsOnlineRecipe>" & _
        "<SearchText><![CDATA[" & GetFieldValueRecipe("RSEARCHTEXT") & "]]></SearchText>" & _
        "<Author><![CDATA[" & GetFieldValueRecipe("RAUTHOR") & "]]></Author>" & _
        "<PictureAuthor><![CDATA[" & GetFieldValueRecipe("RPICTUREAUTHOR") & "]]></PictureAuthor>" & _
        "<Www><![CDATA[" & GetFieldValueRecipe("RWWW") & "]]></Www>" & _
        "<Pack>" & GetFieldValueRecipe("RPACK") & "</Pack>" & _
        "<Language><![CDATA[" & GetFieldValueRecipe("RLANGUAGE") & "]]></Language>"


        ' The nutrition values are written only when App.EKAdmin is False.
        If (Not App.EKAdmin) Then
            varXML = varXML & _
            "<EnergyValue>" & GetFieldValueRecipe("RENERGYVALUE") & "</EnergyValue>" & _
            "<Protein>" & GetFieldValueRecipe("RPROTEIN") & "</Protein>" & _
            "<CarboHydrate>" & GetFieldValueRecipe("RCARBOHYDRATE") & "</CarboHydrate>" & _
            "<Fats>" & GetFieldValueRecipe("RFATS") & "</Fats>"
        End If

        ' The sending, status, favourite and user-item fields are also omitted for App.EKAdmin,
        ' and they come after the nutrition elements in the output.
        If (Not App.EKAdmin) Then
            varXML = varXML & "<Sending>" & mCInt(GetFieldValueRecipe("RSENDING")) & "</Sending>" & _
            "<Status>" & GetFieldValueRecipe("RSTATUS") & "</Status>" & _
            "<Verifing>" & mCInt(GetFieldValueRecipe("RVERIFING")) & "</Verifing>" & _
            "<Favourite>" & mCInt(GetFieldValueRecipe("RFAVOURITE")) & "</Favourite>" & _
            "<UserItem1_ID>" & GetFieldValueRecipe("RUSERITEM1_ID") & "</UserItem1_ID>" & _
            "<UserItem2_ID>" & GetFieldValueRecipe("RUSERITEM2_ID") & "</UserItem2_ID>" & _
            "<UserItem3_ID>" & GetFieldValueRecipe("RUSERITEM3_ID") & "</UserItem3_ID>" & _
            "<ErrorSending>" & mCInt(GetFieldValueRecipe("RERRORSENDING")) & "</ErrorSending>"
        End If

        'procedure
        varProcedure = xFunction.GetProceduresFromXML(GetFieldValueRecipe("RPROCEDURE"))
        ' varProcedure is parsed once above and used both here for the web HTML and later by the
        ' picture loop, whatever the export mode.
        If (ExportedToWeb = True) Then
            varXML = varXML & "<Procedure><![CDATA[" & xFunction.GetHtmlFromXML(varProcedure, True, 100) & "]]></Procedure>"
        Else
            ' Outside web export the raw procedure XML is kept, but each < becomes #( and each >
            ' becomes #). For example, <Step> is written as #(Step#), so the text carries no
            ' markup, and a reader must reverse the replacement.
            varXML = varXML & "<Procedure><![CDATA[" & ReplacedString(ReplacedString(GetFieldValueRecipe("RPROCEDURE"), "<", "#("), ">", "#)") & "]]></Procedure>"
        End If


        ' Only the admin export writes a single Category_ID here; the other exports list
        ' categories as repeated Categories elements further down.
        If (App.EKAdmin) Then
            varXML = varXML & "<Category_ID>" & GetFieldValueRecipe("RCATEGORY_ID") & "</Category_ID>"
        End If

        'pictures
        For w = 0 To UBound(varProcedure)
            ' Each procedure step that names a picture is processed, but only if the file exists
            ' under PicturesPath\Procedure; steps whose file is missing are skipped silently.
            If varProcedure(w).Picture <> "" Then
                If (System.IO.File.Exists(App.PicturesPath & "\Procedure\" & varProcedure(w).Picture)) Then
                    ' Non-admin exports upload the step picture tagged "Procedure"; admin exports
                    ' copy it into Temp\~1\Procedure, the folder created at the start.
                    If (Not App.EKAdmin) Then
                        'SendSoap - now v XML
                        xGlobal.mUploadXMLRecipeFile(App.PicturesPath & "\Procedure\" & varProcedure(w).Picture, "Procedure")
                    Else
                        ' The admin copy is skipped when RSENDINGPICTURE is "1"; otherwise it
                        ' overwrites any earlier copy because the overwrite argument is True.
                        If GetFieldValueRecipe("RSENDINGPICTURE") <> "1" Then
                            'FTP
                            System.IO.File.Copy(App.PicturesPath & "\Procedure\" & varProcedure(w).Picture, App.PathApplicationData & "\Temp\~1\Procedure\" & varProcedure(w).Picture, True)
                        End If
                    End If
                End If
            End If
        Next

        ' Heading closes after all recipe-level fields, so the Categories and Ingredients elements
        ' that follow sit directly under Recipe.
        If (ExportedToWeb = False) Then varXML = varXML & "</Heading>" '</heading

        'kategory
        If (Not App.EKAdmin) Then
            ' One Categories element is written per row of the cached category table, so a recipe
            ' in three categories yields three repeated Categories elements.
            For w = 0 To CashRecipeCategoriesDataTable.Rows.Count - 1
                ' Each ID is trimmed and skipped if blank; a DBNull value converts to an empty
                ' string through ToString, so it is skipped too.
                varCategory = Trim(CashRecipeCategoriesDataTable.Rows(w)("RCATEGORY_ID").ToString)
                If varCategory <> "" Then varXML = varXML & "<Categories><ID>" & varCategory & "</ID></Categories>"
            Next
        End If

        'main picture
        If GetFieldValueRecipe("RPICTURE") <> "" Then
            If (System.IO.File.Exists(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE"))) Then
                ' In web mode the main picture goes into SendRecipes\<RCATEGORY_ID>, with pictures
                ' and preview subfolders created first.
                If (ExportedToWeb = True) Then
                    CreateAdresar(App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID"))
                    CreateAdresar(App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID") & "\pictures")
                    CreateAdresar(App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID") & "\preview")
                    ' The copy and the preview are made only when the target file does not exist
                    ' yet, so a picture already exported is never refreshed.
                    If (System.IO.File.Exists(App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID") & "\pictures\" & GetFieldValueRecipe("RPICTURE")) = False) Then
                        'pokus o udělání fotky
                        System.IO.File.Copy(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE"), App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID") & "\pictures\" & GetFieldValueRecipe("RPICTURE"))
                        ' The preview is generated from the copied file, not from the original in
                        ' PicturesPath.
                        SaveImage(App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID") & "\pictures\" & GetFieldValueRecipe("RPICTURE"), App.PathApplicationData & "\SendRecipes\" & GetFieldValueRecipe("RCATEGORY_ID") & "\preview\" & GetFieldValueRecipe("RPICTURE"), 90)
                    End If
                Else
                    ' Outside web mode the main picture is not sent when RSENDINGPICTURE is "1",
                    ' for both admin and non-admin exports.
                    If GetFieldValueRecipe("RSENDINGPICTURE") <> "1" Then
                        If (System.IO.File.Exists(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE"))) Then
                            'SendSoap
                            If (Not App.EKAdmin) Then
                                ' Non-admin exports upload the main picture tagged "Main"; the
                                ' admin branch copies it into Temp\~1\Main with overwrite.
                                xGlobal.mUploadXMLRecipeFile(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE"), "Main")
                            Else
                                'FTP
                                System.IO.File.Copy(App.PicturesPath & "\Main\" & GetFieldValueRecipe("RPICTURE"), App.PathApplicationData & "\Temp\~1\Main\" & GetFieldValueRecipe("RPICTURE"), True)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        'obrázek autora receptů - pouze pro admin
        If GetFieldValueRecipe("RPICTUREAUTHOR") <> "" And App.EKAdmin = True Then
            ' The author picture is handled only for App.EKAdmin; it is copied with overwrite when
            ' the file exists under PicturesPath\Author.
            If (System.IO.File.Exists(App.PicturesPath & "\Author\" & GetFieldValueRecipe("RPICTUREAUTHOR"))) Then
                'FTP
                System.IO.File.Copy(App.PicturesPath & "\Author\" & GetFieldValueRecipe("RPICTUREAUTHOR"), App.PathApplicationData & "\Temp\~1\Author\" & GetFieldValueRecipe("RPICTUREAUTHOR"), True)
            End If
        End If


        'část v případě odeslání na web nebo kontrolu originality receptu se ingredience definují jen do pole jedné proměnné RINGREDIENT
        If (ExportedToWeb = True) Then
            ' For the web, all ingredient rows are flattened into one HTML string, one line per
            ' row separated by <br>.
            varIngredient = ""
            For i = 0 To CashRecipeIngredientsDataTable.Rows.Count - 1
                'nejdřiv odstřižení jednotky z návzu, pokud je první znak název . jinak jen zřazení do pole a uolžení jako jen kvantita
                If GetFieldValueIngredientRecipe("RISTITLE", i) Then
                    ' A title row becomes a bold caption with a colon, so "Dough" becomes
                    ' "<b>Dough:</b><br>".
                    varIngredient = varIngredient & "<b>" & GetFieldValueIngredientRecipe("RCAPTION", i) & ":</b>" & "<br>"
                Else

                    ' A quantity of exactly "0" (a string comparison) drops the quantity and unit.
                    ' For example, caption "salt" with note "to taste" gives "salt to taste<br>",
                    ' and Trim removes the trailing space when the note is empty.
                    If GetFieldValueIngredientRecipe("RQUANTITY", i) = "0" Then
                        'nekvantifikátory
                        varIngredient = varIngredient & Trim(GetFieldValueIngredientRecipe("RCAPTION", i) & " " & GetFieldValueIngredientRecipe("RNOTE", i)) & "<br>"
                    Else
                        ' Quantity 200, unit "g", caption "flour" and an empty note give "200 g
                        ' flour<br>"; each half is trimmed separately, so a missing unit leaves no
                        ' double space inside the quantity part.
                        varIngredient = varIngredient & Trim(GetFieldValueIngredientRecipe("RQUANTITY", i) & " " & GetFieldValueIngredientRecipe("RUNIT", i)) & " " & Trim(GetFieldValueIngredientRecipe("RCAPTION", i) & " " & GetFieldValueIngredientRecipe("RNOTE", i)) & "<br>"
                    End If

                End If
            Next
            'smazání posledního vloženého <br>
            varIngredient = xFunction.RemoveLastSeparator(varIngredient, "<br>")
            ' The trailing <br> is removed before the block is wrapped in a single CDATA
            ' Ingredients element.
            varXML = varXML & "<Ingredients><![CDATA[" & varIngredient & "]]></Ingredients>"
        Else
            'uprostřed receptu
            For i = 0 To CashRecipeIngredientsDataTable.Rows.Count - 1
                ' Otherwise each row becomes its own Ingredients element. List is the 1-based row
                ' position i + 1, so the first row in table order always gets List 1.
                varXML = varXML & "<Ingredients>" & _
                "<ID>" & GetFieldValueIngredientRecipe("RID", i) & "</ID>" & _
                "<Recipe_ID>" & GetFieldValueIngredientRecipe("RRECIPE_ID", i) & "</Recipe_ID>" & _
                "<List>" & i + 1 & "</List>" & _
                "<Unit><![CDATA[" & GetFieldValueIngredientRecipe("RUNIT", i) & "]]></Unit>" & _
                "<Quantity>" & GetFieldValueIngredientRecipe("RQUANTITY", i) & "</Quantity>" & _
                "<Caption><![CDATA[" & GetFieldValueIngredientRecipe("RCAPTION", i) & "]]></Caption>"
                ' The ingredient note is written only for non-admin exports.
                If (Not App.EKAdmin) Then varXML = varXML & "<Note><![CDATA[" & GetFieldValueIngredientRecipe("RNOTE", i) & "]]></Note>"

                varXML = varXML & "<IsTitle>" & mCInt(GetFieldValueIngredientRecipe("RISTITLE", i)) & "</IsTitle>" & _
                         "<Picture><![CDATA[" & GetFieldValueIngredientRecipe("RPICTURE", i) & "]]></Picture>" & _
                         "</Ingredients>"
                ' An ingredient picture is transferred only if the file exists. Admin copies it to
                ' Temp\~1\Ingredient and the others upload it tagged "Ingredient"; RSENDINGPICTURE
                ' is not consulted here.
                If GetFieldValueIngredientRecipe("RPICTURE", i) <> "" Then
                    If (System.IO.File.Exists(App.PicturesPath & "\Ingredient\" & GetFieldValueIngredientRecipe("RPICTURE", i))) Then
                        If (App.EKAdmin) Then
                            'FTP
                            System.IO.File.Copy(App.PicturesPath & "\Ingredient\" & GetFieldValueIngredientRecipe("RPICTURE", i), App.PathApplicationData & "\Temp\~1\Ingredient\" & GetFieldValueIngredientRecipe("RPICTURE", i), True)
                        Else
                            'SendSoap - now v XML
                            xGlobal.mUploadXMLRecipeFile(App.PicturesPath & "\Ingredient\" & GetFieldValueIngredientRecipe("RPICTURE", i), "Ingredient")
                        End If
                    End If
                End If
            Next
        End If
        ' The root is closed only here, so an exception in any earlier file operation leaves no
        ' XML returned, although transfers made before the failure remain done.
        varXML = varXML & "</Recipe>"
        varReturn = varXML

        Return varReturn

    End Function

End Module
