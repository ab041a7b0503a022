' A settings dialog that copies values from the shared App object and stored settings into its
' controls when it loads, and writes them back when OK is pressed. fSaveSettings stores each value
' through UlozNastaveni, empties the cached template previews, applies a language change, shows a
' confirmation and closes the form. A second part manages three user-field packs. Each pack is a
' tree read from the UserFields table. Label edits and deletes change that table straight away,
' while new and edited fields go through the FEditField dialog.
Imports FirebirdSql.Data.FirebirdClient
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml.XPath

Partial Public Class FSettings
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents FDataPath As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FDataNoCopy As System.Windows.Forms.CheckBox
    Friend WithEvents FButtonDefaultPath As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FPTemplate As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents FTTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents FBCopy As System.Windows.Forms.Button
    Friend WithEvents Text_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Reset to an empty 3-by-1 array each time LoadTreeviewUserFields runs.
    ''' </summary>
    Private UserField(,) As String

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' zavreni formu
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting DialogResult before Close lets code that opened the form with ShowDialog see
        ' which button ended it.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' natvreni okna
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim X As Integer
        ' nastaveni okna
        If Me.Text = "_Nastaveni" Then
            ' This block runs only while the caption is still the placeholder "_Nastaveni", so the
            ' localizing steps happen only on a form that has not yet been translated.
            Functions.LokalForm(Me)
            ' A header height of 1 pixel practically hides the tab strip, so pages are not chosen
            ' by clicking tab headers.
            TabControl2.ItemSize = New Size(0, 1)
            TextBox_ID.Text = App.Ekucharka_ID
            ToolTip.SetToolTip(FButtonDefaultPath, Lng("SET00138"))
            ToolTip.SetToolTip(FBCopy, Lng("SET00051"))
            ToolTip.SetToolTip(Button4, Lng("SET00087"))
            ' user field pack
            ComboBox_UserFieldPack.Items.Clear()
            ' These three entries give indexes 0 to 2, the range that
            ' ComboBox_UserFieldPack_SelectedIndexChanged accepts. Setting SelectedIndex to 0
            ' after Clear changes it from -1, which raises that event and loads pack 1.
            ComboBox_UserFieldPack.Items.Add(Lng("SET00028"))
            ComboBox_UserFieldPack.Items.Add(Lng("SET00029"))
            ComboBox_UserFieldPack.Items.Add(Lng("SET00030"))
            ComboBox_UserFieldPack.SelectedIndex = 0
            For X = 0 To FStrom.Nodes.Count - 1
                ' Each node's Tag holds a text key, and the caption is replaced with the text that
                ' Lng returns for that key.
                FStrom.Nodes(X).Text = Lng(FStrom.Nodes(X).Tag)
            Next
            NacteniZemi(FTCountry, False)
            NacteniNastaveniInternet()
        End If

        LoadFavouriteGrid()

        LoadTreeCategorySetting()

        NacteniJednotek(Text_Unit)
        NacteniJazyku(FTLanguage, False, True)
        NacteniLanguages()
        NacteniImportItems()
        LoadStartItems()
        Text_Unit.Text = App.DefaultUnit
        FTLanguage.Text = App.DefaultLanguage
        InitializeTemplates()

        ' The selection is cleared first and then set again below from App.DefaultCountry, so an
        ' empty stored country leaves nothing selected.
        FTCountry.SelectedIndex = -1

        Text_NewRecipe.Value = App.NovyReceptMaxDni
        Text_RemindCallendar.Value = NactiNastaveni("eRemindCallendar", "0")
        Check_ShowStartPage.Checked = mCBool(NactiNastaveni("eShowStartPage", "1"))
        Text_Email.Text = App.EmailAdresa
        FDataPath.Text = App.PathApplicationData

        ' The stored connection setting is used as an item index. It must lie within the item
        ' count, otherwise the Items indexer throws. fSaveSettings saves SelectedIndex, so a value
        ' saved here reads back the same way.
        Text_ConnectionInternet.Text = CType(Text_ConnectionInternet.Items(App.CheckConnectionInternet), String)

        If App.DefaultCountry = "" Then
            FTCountry.SelectedIndex = -1
        Else
            FTCountry.Text = eIDToCountry(App.DefaultCountry, True)
        End If

        Check_RecPackImportMyOpravy.Checked = App.ImportEditMyRecipes
        Check_RecPackImportNaimp.Checked = App.ImportEditImportedRecipes
        Check_RecPackImportOpravy.Checked = App.ImportEditImportedAndEditRecipes
        Check_ValidateDuplicity.Checked = App.UpozornovatDuplicitniRecepty

        Check_RecPackImportHodnoceni.Checked = App.ImportRating
        Check_NutritionEditImport.Checked = App.ImportEditNutrition

        ' The checkbox only reflects whether the startup shortcut file exists. fSaveSettings does
        ' not read this checkbox.
        Check_AutoUpdate.Checked = File.Exists(App.PathStartup & "\elbeVio.lnk")

        SendGAnalytics("FSettings", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' Lists one entry for each subfolder of Templates\&lt;App.Language&gt;. GetDirectories throws
    ''' if that folder does not exist. An empty folder gives an array with UBound -1, so the loop
    ''' body is skipped.
    ''' </summary>
    Public Sub InitializeTemplates()
        Dim X As Integer
        FTTemplate.Items.Clear()
        ' adresar se sablonama
        Dim My_Dir() As String = Directory.GetDirectories(App.PathApplicationData & "\Templates\" & App.Language)
        For X = 0 To UBound(My_Dir)
            FTTemplate.Items.Add(mFileSuck(My_Dir(X)))
        Next
        FTTemplate.Text = App.Template
        ' An empty saved template leaves no entry selected instead of matching an item.
        If FTTemplate.Text = "" Then
            FTTemplate.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Renders a preview of the selected template. Dir returns an empty string when the file is
    ''' missing, and nothing happens in that case. The recipe ID comes from the current recipe's RID
    ''' field, or else from the first rID that SelectSQL returns from the Recipe table.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' rID receptu
        Dim rRID As String

        ' obsah sablony
        Dim rSablona As String
        ' pokud je soubor vybran
        If Dir(App.PathApplicationData & "\Templates\Preview\" & App.Language & "\" & FTTemplate.Text) <> "" Then
            ' vraceni rID receptu
            If GetFieldValueRecipe("RID", False) <> "" Then
                rRID = CType(GetFieldValueRecipe("RID", False), String)
            Else
                rRID = SelectSQL("SELECT rID FROM Recipe")
            End If

            If Not rRID = "" Then
                ' nacteni obsahu souboru
                rSablona = My.Computer.FileSystem.ReadAllText(App.PathApplicationData & "\Templates\Preview\" & App.Language & "\" & FTTemplate.Text, EncodeWin)
                ' The rendered HTML is kept in PreviewHtml(1) and also written to ~~preview.htm.
                ' That file is then opened with its default program through Process.Start.
                PreviewHtml(1) = eTemplateRecipes(rSablona, rRID, True, True)

                My.Computer.FileSystem.WriteAllText(App.PathApplicationData & "\Templates\Preview\" & App.Language & "\~~preview.htm", PreviewHtml(1), False, EncodeWin)

                ' spusteni prohlizece
                Call Process.Start(App.PathApplicationData & "\Templates\Preview\" & App.Language & "\~~preview.htm")
            End If
        End If

    End Sub


    Private Sub OK_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        fSaveSettings()
    End Sub

    ''' <summary>
    ''' Copies the control values into App and into stored settings, then closes the form itself, so
    ''' the OK handler needs no Close call of its own.
    ''' </summary>
    Public Sub fSaveSettings()
        ''''''''''''''''''''''''''''''''''''''''
        ' nastaveni lokalizacnich hodnot
        ''''''''''''''''''''''''''''''''''''''''
        ' default unit pro satvbu
        App.DefaultUnit = Text_Unit.Text  ' nove
        App.DefaultLanguage = FTLanguage.Text
        ' nacteni lokalizacniho nastaveni
        App.DefaultCountry = eCountryToID(FTCountry.Text)
        ' Convert.ToInt32 on the Decimal value rounds to the nearest integer, with ties going to
        ' the even number (2.5 gives 2).
        App.NovyReceptMaxDni = Convert.ToInt32(Text_NewRecipe.Value)
        UlozNastaveni("eNewRecipeDays", Text_NewRecipe.Value)
        ' ulozeni kalendariho nastaveni mesice
        UlozNastaveni("eRemindCallendar", Text_RemindCallendar.Value)
        ' ulozeni duplicity receptu
        App.UpozornovatDuplicitniRecepty = Check_ValidateDuplicity.Checked
        ' The key eRemindCallendar is written three times in this method. The write near the end
        ' comes last, so the key ends up holding the calendar value.
        UlozNastaveni("eRemindCallendar", Functions.mBoolToInt(Check_ValidateDuplicity.Checked))

        App.UpozornovatDuplicitniRecepty = Check_ValidateDuplicity.Checked
        UlozNastaveni("eValidateRecipe", eBolToInt(Check_ValidateDuplicity.Checked))
        ' zobrazeni uvodni stranky
        UlozNastaveni("eShowStartPage", mCIntPlus(Check_ShowStartPage.Checked))
        ' nacteni e-mailu
        App.EmailAdresa = Text_Email.Text
        UlozNastaveni("eEmailAddress", App.EmailAdresa)

        'nacteni zeme
        App.DefaulCountry = eCountryToID(FTCountry.Text)

        ' template
        App.Template = FTTemplate.Text

        ' The translation language name comes from App, not from a control on this form. Its ID is
        ' worked out from that name before the name is stored.
        App.TranslatedLanguageID = eLanguageToID(App.TranslatedLanguage)
        UlozNastaveni("eTranslatedLanguage", App.TranslatedLanguage)
        UlozNastaveni("eTranslatedRecipes", App.TranslatedRecipes)



        UlozNastaveni("eTemplate", App.Template)

        ' provedeni reload souboru
        TemplatePreviewHtml(0) = ""
        TemplatePreviewHtml(1) = ""
        TemplatePreviewHtml(2) = ""
        TemplatePreviewHtml(3) = ""
        TemplatePreviewHtml(4) = ""
        TemplatePreviewHtml(5) = ""
        TemplatePreviewHtml(6) = ""
        TemplatePreviewHtml(7) = ""
        TemplatePreviewHtml(8) = ""
        TemplatePreviewHtml(9) = ""

        App.ImportEditMyRecipes = Check_RecPackImportMyOpravy.Checked
        App.ImportEditImportedRecipes = Check_RecPackImportNaimp.Checked
        App.ImportEditImportedAndEditRecipes = Check_RecPackImportOpravy.Checked
        App.ImportDuplicitniRecepty = Check_ValidateDuplicity.Checked
        App.ImportRating = Check_RecPackImportHodnoceni.Checked
        App.ImportEditNutrition = Check_NutritionEditImport.Checked


        ' Each Boolean is turned into its string "True" or "False" before it is passed to mCInt.
        UlozNastaveni("eImportEditMyRecipes", mCInt(CType(App.ImportEditMyRecipes, String)))
        UlozNastaveni("eImportEditImportedRecipes", mCInt(CType(App.ImportEditImportedRecipes, String)))
        UlozNastaveni("eImportEditImportedAndEditRecipes", mCInt(CType(App.ImportEditImportedAndEditRecipes, String)))
        UlozNastaveni("eImportEditNutrition", mCInt(CType(App.ImportEditNutrition, String)))
        UlozNastaveni("eImportFavorites", mCInt(CType(App.ImportRating, String)))

        ' This is the final write of eRemindCallendar here. Moving it earlier would leave a
        ' different value stored under the key.
        UlozNastaveni("eRemindCallendar", Text_RemindCallendar.Value)

        'nacteni internet connection
        UlozNastaveni("eCheckInternetConnection", Text_ConnectionInternet.SelectedIndex)
        App.CheckConnectionInternet = Text_ConnectionInternet.SelectedIndex

        '  ImportNastaveni
        UlozNastaveni("eImportItem_Rating", mCInt(CType(CheckBox1.Checked, String)))
        UlozNastaveni("eImportItem_Dificulty", mCInt(CType(CheckBox2.Checked, String)))
        UlozNastaveni("eImportItem_Country", mCInt(CType(CheckBox3.Checked, String)))
        UlozNastaveni("eImportItem_Bio", mCInt(CType(CheckBox4.Checked, String)))
        UlozNastaveni("eImportItem_Subcategory", mCInt(CType(CheckBox5.Checked, String)))
        UlozNastaveni("eImportItem_Language", mCInt(CType(CheckBox6.Checked, String)))
        UlozNastaveni("eImportItem_UserItem1", mCInt(CType(CheckBox7.Checked, String)))
        UlozNastaveni("eImportItem_UserItem2", mCInt(CType(CheckBox8.Checked, String)))
        UlozNastaveni("eImportItem_UserItem3", mCInt(CType(CheckBox9.Checked, String)))
        UlozNastaveni("eImportItem_Tag", mCInt(CType(CheckBox10.Checked, String)))

        ' nastaveni kategorii
        SaveSettingCategory()
        ' nastaveni kategorii v menu
        SaveSettingCategoryMenu()

        ' An empty combo keeps the current language. The language is reinitialized and the
        ' category texts are refreshed only when the value actually differs, but the registry
        ' value is written whenever a language is chosen.
        If Not Combo_Language.Text = "" Then
            If Not App.Language = Combo_Language.Text Then
                App.Language = Combo_Language.Text
                GlobalProcedurs.InitializeLanguage(App.Language, 0)
                GlobalProcedurs.ChangeTextDBCategory()
            End If
            SetRegistryValue("Language", Combo_Language.Text)
            App.Language = Combo_Language.Text
        End If
        ' Runs after any language switch, so it works with the new App.Language.
        SetParameters()

        SaveWWWFavorites()

        ' The confirmation is shown without blocking, so it stays on screen after this form
        ' closes.
        With FOkDialog
            .FText.Text = Lng("SET00144")
            .Show()
        End With

        Me.Close()
    End Sub


    ''' <summary>
    ''' Stored keys use a 1-based pack number, so index 0 reads eUserFieldDefName1 and
    ''' eUserFieldDefVisible1. Only the value "1" ticks the checkbox, and a missing setting defaults
    ''' to "0", which leaves it unticked.
    ''' </summary>
    Private Sub ComboBox_UserFieldPack_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_UserFieldPack.SelectedIndexChanged
        Dim rValue As String

        If ComboBox_UserFieldPack.SelectedIndex >= 0 And ComboBox_UserFieldPack.SelectedIndex < 3 Then
            LoadTreeviewUserFields(ComboBox_UserFieldPack.SelectedIndex)
            Text_NameUserFieldDef.Text = NactiNastaveni("eUserFieldDefName" & ComboBox_UserFieldPack.SelectedIndex + 1, "")

            rValue = NactiNastaveni("eUserFieldDefVisible" & ComboBox_UserFieldPack.SelectedIndex + 1, "0")
            If rValue = "1" Then
                CheckBox_UseUserFieldPack.CheckState = CheckState.Checked
            Else
                CheckBox_UseUserFieldPack.CheckState = CheckState.Unchecked
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the tree with the UserFields rows whose rUserDefItem equals mIndex + 1. Rows come
    ''' sorted by parent ID and then by position. In the array, row 0 holds the name, row 1 the ID
    ''' and row 2 the parent ID, and each column is one field.
    ''' </summary>
    Public Sub LoadTreeviewUserFields(mIndex As Integer)
        Dim X As Integer
        Dim XTree(2, 0) As String
        ReDim UserField(2, 0)
        Dim nNode(0) As TreeNode

        XTree = SelectSQLArrayExpanded("SELECT rName, rID, rParent_ID FROM UserFields WHERE rUserDefItem = " & (mIndex + 1) & " ORDER BY rParent_ID ASC, rPositions ASC")

        ' vyprazdneni treeview
        With TreeView_UserFields
            .Nodes.Clear()
            ' X is still 0 here, so this tests the first name. If it is Nothing, the result is
            ' treated as empty and the tree stays cleared.
            If Not XTree(0, X) Is Nothing Then
                For X = 0 To UBound(XTree, 2)
                    ' All rows share the same nNode array and the same pack index while
                    ' mInsertNode places them in TreeView_UserFields.
                    mInsertNode(XTree(0, X), CType(XTree(1, X), Integer), CType(XTree(2, X), Integer), nNode, mIndex, TreeView_UserFields, "", 0)
                Next
            End If
        End With
        TreeView_UserFields.ExpandAll()
    End Sub


    ''' <summary>
    ''' Needs a first root node that has at least one child, otherwise the indexer throws.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' debug
        MsgBox(TreeView_UserFields.Nodes(0).Nodes(0).Name)
    End Sub

    Private Sub TreeView_UserFields_AfterLabelEdit(sender As Object, e As NodeLabelEditEventArgs) Handles TreeView_UserFields.AfterLabelEdit
        ' A Nothing label means no new text was given, so the database is left unchanged.
        If e.Label Is Nothing Then
            Exit Sub
        End If
        ' The first character of the node's Name is dropped and the rest is used as the rID. For
        ' example, a 4-character name gives its last 3 characters.
        ExecuteSQL("UPDATE UserFields SET rName = " & SaveField(e.Label, 0) & " WHERE rID = " & Strings.Right(e.Node.Name, Len(e.Node.Name) - 1), False)
    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Prepares FEditField for a new field. TextDefItem gets the 0-based pack index, and the
        ' selected node's text, if any, becomes the owner name.
        With FEditField
            .Text_Name.Text = ""
            .TextDefItem.Text = ComboBox_UserFieldPack.SelectedIndex
            If TreeView_UserFields.SelectedNode IsNot Nothing Then
                .TextOwnerName.Text = TreeView_UserFields.SelectedNode.Text
            Else
                .TextOwnerName.Text = ""
            End If
            .TextID.Text = ""
            .Check_IsNew.CheckState = CheckState.Checked
            .ShowDialog()
        End With
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Edits the selected field and does nothing unless a node is selected. The owner is the
        ' parent node's text, or empty for a root node. The whole node Name is passed as the ID.
        With FEditField
            If TreeView_UserFields.Nodes.Count > 0 Then
                If TreeView_UserFields.SelectedNode IsNot Nothing Then
                    .Text_Name.Text = TreeView_UserFields.SelectedNode.Text
                    If TreeView_UserFields.SelectedNode.Parent IsNot Nothing Then
                        .TextOwnerName.Text = TreeView_UserFields.SelectedNode.Parent.Text
                    Else
                        .TextOwnerName.Text = ""
                    End If

                    .TextID.Text = TreeView_UserFields.SelectedNode.Name
                    .Check_IsNew.CheckState = CheckState.Unchecked
                    .ShowDialog()
                End If
            End If
        End With
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim rValue As String
        If TreeView_UserFields.SelectedNode IsNot Nothing Then
            ' The column name is built from the pack number. For example, index 1 counts recipes
            ' by rUserItem2_ID that point to the selected node.
            rValue = SelectSQL("SELECT count(rID) FROM Recipe WHERE rUserItem" &
                               ComboBox_UserFieldPack.SelectedIndex + 1 & "_ID = " & SaveField(TreeView_UserFields.SelectedNode.Name, 1))
            ' Confirmation is asked only when at least one recipe uses the field. Answering No
            ' cancels the delete.
            If CInt(rValue) > 0 Then
                If MsgBox(Lng("EUF00004") & " (" & rValue & ")." & vbCrLf & Lng("EUF00005") & ".", vbYesNo + vbQuestion, Lng("EUF00011")) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            ' smazani polozky z tabulek
            ExecuteSQL("DELETE FROM UserFields WHERE rID = " & SaveField(TreeView_UserFields.SelectedNode.Name, 1), False)

            LoadTreeviewUserFields(ComboBox_UserFieldPack.SelectedIndex)

        End If

    End Sub

    Private Sub Text_NameUserFieldDef_LostFocus(sender As Object, e As System.EventArgs) Handles Text_NameUserFieldDef.LostFocus
        ' The pack name is saved when the box loses focus, not by fSaveSettings. The key uses the
        ' 1-based pack number.
        If ComboBox_UserFieldPack.SelectedIndex >= 0 Then
            UlozNastaveni("eUserFieldDefName" & ComboBox_UserFieldPack.SelectedIndex + 1, Text_NameUserFieldDef.Text)
        End If
    End Sub
End Class
