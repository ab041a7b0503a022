' Runs one of two jobs in a two-page dialog, chosen by the FIsSearch and FIsMenu checkboxes. In
' search mode it builds a filter for the main recipe or menu grid. Otherwise it writes the same
' field values to each record listed in Main.SelectedIds. On page one the user ticks fields; the
' first OK_Button_Click builds page two with only those rows; the second hands over to SelectEvent
' or ActionMassCorrection. FIsSearch and FIsMenu must be set before the form loads, since Load and
' OK_Button_Click read them. Editing a value on page two ticks its field back on page one.
Partial Public Class FMassCorrection
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays the form out for the mode held in FIsSearch and FIsMenu, which the caller sets
    ''' beforehand. The record-count line (FInfoText with FInfoIcon) stays hidden until
    ''' OK_Button_Click builds page two in edit mode.
    ''' </summary>
    Private Sub FMassCorrection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        FInfoText.Visible = False
        FInfoIcon.Visible = False

        ' The lists, user fields, date range and tooltip are set up only while the caption still
        ' equals this literal. The caption is replaced further down with text from Functions.Lng,
        ' so this block runs before that first replacement.
        If Me.Text = "_Hromadná oprava" Then
            ' A header height of one pixel hides the page tabs. The user then moves between the
            ' two pages through OK_Button and Button2, which set TabControl1.SelectedIndex.
            TabControl1.ItemSize = New System.Drawing.Size(0, 1)
            Functions.LokalForm(Me)
            'Nacteni kategorie a podkategorie
            GlobalProcedurs.NacteniSubKategorie(FTSubCategory)
            'Nacteni zemi puvodu
            GlobalProcedurs.NacteniZemi(FTCountry, False)
            'Uzivatelske definovana polozka 1
            If App.UserFieldDefVisible1 Then
                ' The list for user field 1 is filled only when App enables it. Its label, input
                ' and CheckBox21 follow the same flag and take App.UserFieldDefName1 as caption.
                ' Field 2 repeats this with CheckBox23 and field 3 with CheckBox22; the checkbox
                ' numbers are not in field order.
                GlobalProcedurs.NacteniDefPolozek(FTUserItem1, 1)
            End If
            FLUserItem1.Visible = App.UserFieldDefVisible1
            FTUserItem1.Visible = App.UserFieldDefVisible1
            CheckBox21.Visible = App.UserFieldDefVisible1
            CheckBox21.Text = App.UserFieldDefName1
            FLUserItem1.Text = App.UserFieldDefName1 + ":"
            'Uzivatelske definovana polozka 2
            If App.UserFieldDefVisible2 Then
                GlobalProcedurs.NacteniDefPolozek(FTUserItem2, 2)
            End If
            FLUserItem2.Visible = App.UserFieldDefVisible2
            FTUserItem2.Visible = App.UserFieldDefVisible2
            CheckBox23.Visible = App.UserFieldDefVisible2
            CheckBox23.Text = App.UserFieldDefName2
            FLUserItem2.Text = App.UserFieldDefName2 + ":"
            'Uzivatelske definovana polozka 3
            If App.UserFieldDefVisible3 Then
                GlobalProcedurs.NacteniDefPolozek(FTUserItem3, 3)
            End If
            FLUserItem3.Visible = App.UserFieldDefVisible3
            FTUserItem3.Visible = App.UserFieldDefVisible3
            CheckBox22.Visible = App.UserFieldDefVisible3
            CheckBox22.Text = App.UserFieldDefName3
            FLUserItem3.Text = App.UserFieldDefName3 + ":"
            'Nacteni jednotek a jazyku
            GlobalProcedurs.NacteniJednotek(Me.FTUnit)
            ' Units and languages are loaded for both modes; their rows are later shown only for
            ' recipes.
            GlobalProcedurs.NacteniJazyku(FTLanguage, False, True)

            'Pridani harmonogramu pro DateFrom a DateTo
            Me.FTDate.Value = New Date(1900, 1, 1)
            ' The upper bound is today at midnight.
            Me.FTDateTo.Value = Today
            'Info In usersfields 
            ToolTip.SetToolTip(FCOldValues, Functions.Lng("MAC00019"))
        End If
        'Pokud se nejedna o vyhledavani
        If FIsSearch.Checked = False Then
            ' Only the picture depends on search versus edit here; captions and layout are decided
            ' in the next block.
            PictureBox1.Image = My.Resources.FEdits
        Else
            PictureBox1.Image = My.Resources.FSearch
        End If
        ' FCOldValues and its column start hidden. They are shown again only in the recipe edit
        ' branch below, so the option to keep existing categories and tags is offered only when
        ' correcting recipes.
        FCOldValues.Visible = False
        TableLayoutPanel33.ColumnStyles(1).Width = 0
        'Pokud se nejedna o vyhledavani
        If FIsSearch.Checked = False Then
            ' Edit branch: labels and title take their text from Functions.Lng keys, and the title
            ' key differs for menus.
            Label1.Text = Functions.Lng("MAC00007")
            Label2.Text = Functions.Lng("MAC00018")
            'Pokud se jedna o nabidku
            If FIsMenu.Checked Then
                Me.Text = Functions.Lng("MAC00015")
            Else
                Me.Text = Functions.Lng("MAC00001")
                FCOldValues.Visible = True
                TableLayoutPanel33.ColumnStyles(1).Width = 20
            End If
            'Readonly
            Dim mIsRecipe As Boolean = Not (FIsMenu.Checked)
            CheckBox3.Visible = mIsRecipe
            CheckBox4.Visible = mIsRecipe
            CheckBox7.Visible = mIsRecipe
            CheckBox6.Visible = mIsRecipe
            CheckBox15.Visible = mIsRecipe
            CheckBox8.Visible = mIsRecipe
            CheckBox14.Visible = mIsRecipe
            CheckBox20.Visible = mIsRecipe
            ' A correction writes one value per field, so the "to" inputs of the time and nutrient
            ' ranges start hidden. OK_Button_Click later sets their visibility again from the
            ' field checkboxes.
            FTTime_hour2.Visible = False
            FTTime_min2.Visible = False
            FTEnergyValue2.Visible = False
            FTProtein2.Visible = False
            FTCarbohydrate2.Visible = False
            FTFats2.Visible = False
            'Nastaveni sirek sloupcu 
            TableLayoutPanel9.ColumnStyles(0).Width = 0
            ' Column 0 and columns 5 to 9 of TableLayoutPanel9, and the matching columns of the
            ' other row panels, collapse to width 0 in edit mode. The search branch gives the same
            ' indices fixed widths, so the two lists of indices must change together.
            For i = 5 To 9 Step 1
                Me.TableLayoutPanel9.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel24.ColumnStyles(0).Width = 0
            For i = 2 To 3 Step 1
                TableLayoutPanel24.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel26.ColumnStyles(0).Width = 0
            For i = 2 To 3 Step 1
                TableLayoutPanel26.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel11.ColumnStyles(0).Width = 0
            For i = 3 To 5 Step 1
                Me.TableLayoutPanel11.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel7.ColumnStyles(0).Width = 0
            For i = 2 To 3 Step 1
                TableLayoutPanel7.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel30.ColumnStyles(0).Width = 0
            For i = 3 To 5 Step 1
                Me.TableLayoutPanel30.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel31.ColumnStyles(0).Width = 0
            For i = 3 To 5 Step 1
                Me.TableLayoutPanel31.ColumnStyles(i).Width = 0
            Next
            TableLayoutPanel32.ColumnStyles(0).Width = 0
            For i = 3 To 5 Step 1
                Me.TableLayoutPanel32.ColumnStyles(i).Width = 0
            Next
            'Nastaveni sirek radek
            TableLayoutPanel5.RowStyles(1).Height = 0
            ' Together with row 1 just above, rows 2 and 10 of TableLayoutPanel5 collapse for any
            ' correction. The search branch shows them.
            TableLayoutPanel5.RowStyles(2).Height = 0
            TableLayoutPanel5.RowStyles(10).Height = 0
            ' Rows 4, 6, 7 and 11 collapse for menus and get height 23 for recipes, so both
            ' outcomes are set here rather than left at the designer height.
            If FIsMenu.Checked Then
                TableLayoutPanel5.RowStyles(4).Height = 0
                TableLayoutPanel5.RowStyles(6).Height = 0
                TableLayoutPanel5.RowStyles(7).Height = 0
                TableLayoutPanel5.RowStyles(11).Height = 0
            Else
                TableLayoutPanel5.RowStyles(4).Height = 23
                TableLayoutPanel5.RowStyles(6).Height = 23
                TableLayoutPanel5.RowStyles(7).Height = 23
                TableLayoutPanel5.RowStyles(11).Height = 23
            End If
        Else
            ' Search branch: the "to" inputs of time and energy are shown here. FTProtein2,
            ' FTCarbohydrate2 and FTFats2 keep their current state until OK_Button_Click sets them
            ' from their checkboxes.
            Label1.Text = Functions.Lng("MAC00016")
            Label2.Text = Functions.Lng("MAC00017")
            'Pokud se jedna o nabidku
            If FIsMenu.Checked Then
                Me.Text = Functions.Lng("SER00010")
            Else
                Me.Text = Functions.Lng("SER00001")
            End If
            'Readonly
            FTTime_hour2.Visible = True
            FTTime_min2.Visible = True
            FTEnergyValue2.Visible = True
            'Nastaveni sirek sloupcu 
            TableLayoutPanel9.ColumnStyles(0).Width = 30
            TableLayoutPanel9.ColumnStyles(5).Width = 40
            TableLayoutPanel9.ColumnStyles(6).Width = 40
            TableLayoutPanel9.ColumnStyles(7).Width = 20
            TableLayoutPanel9.ColumnStyles(8).Width = 40
            TableLayoutPanel9.ColumnStyles(9).Width = 30
            TableLayoutPanel24.ColumnStyles(0).Width = 30
            TableLayoutPanel24.ColumnStyles(2).Width = 40
            TableLayoutPanel24.ColumnStyles(3).Width = 100
            TableLayoutPanel26.ColumnStyles(0).Width = 30
            TableLayoutPanel26.ColumnStyles(2).Width = 40
            TableLayoutPanel26.ColumnStyles(3).Width = 100

            TableLayoutPanel11.ColumnStyles(0).Width = 30
            TableLayoutPanel11.ColumnStyles(3).Width = 50
            TableLayoutPanel11.ColumnStyles(4).Width = 100
            TableLayoutPanel11.ColumnStyles(5).Width = 40
            TableLayoutPanel30.ColumnStyles(0).Width = 30
            TableLayoutPanel30.ColumnStyles(3).Width = 50
            TableLayoutPanel30.ColumnStyles(4).Width = 100
            TableLayoutPanel30.ColumnStyles(5).Width = 40
            TableLayoutPanel31.ColumnStyles(0).Width = 30
            TableLayoutPanel31.ColumnStyles(3).Width = 50
            TableLayoutPanel31.ColumnStyles(4).Width = 100
            TableLayoutPanel31.ColumnStyles(5).Width = 40
            TableLayoutPanel32.ColumnStyles(0).Width = 30
            TableLayoutPanel32.ColumnStyles(3).Width = 50
            TableLayoutPanel32.ColumnStyles(4).Width = 100
            TableLayoutPanel32.ColumnStyles(5).Width = 40
            TableLayoutPanel7.ColumnStyles(0).Width = 30
            TableLayoutPanel7.ColumnStyles(2).Width = 40
            TableLayoutPanel7.ColumnStyles(3).Width = 100
            TableLayoutPanel5.RowStyles(1).Height = 23
            TableLayoutPanel5.RowStyles(2).Height = 23
            TableLayoutPanel5.RowStyles(10).Height = 23
            ' Row 6 is set to 0 here, but both branches below set it again. Its final height is
            ' therefore 0 for menus and 23 for recipes.
            TableLayoutPanel5.RowStyles(6).Height = 0

            'Nastaveni sirek radek
            If FIsMenu.Checked Then
                ' Menu searches hide rows 2, 4, 6, 7, 10 and 11 and keep row 1. Recipe searches
                ' show all of them with height 23.
                TableLayoutPanel5.RowStyles(2).Height = 0
                TableLayoutPanel5.RowStyles(4).Height = 0
                TableLayoutPanel5.RowStyles(6).Height = 0
                TableLayoutPanel5.RowStyles(7).Height = 0
                TableLayoutPanel5.RowStyles(10).Height = 0
                TableLayoutPanel5.RowStyles(11).Height = 0
            Else
                TableLayoutPanel5.RowStyles(2).Height = 23
                TableLayoutPanel5.RowStyles(4).Height = 23
                TableLayoutPanel5.RowStyles(6).Height = 23
                TableLayoutPanel5.RowStyles(7).Height = 23
                TableLayoutPanel5.RowStyles(10).Height = 23
                TableLayoutPanel5.RowStyles(11).Height = 23
            End If

        End If
        ' Page one starts with Back disabled and OK carrying the GLO00016 caption. Setting
        ' SelectedIndex to 0 raises SelectedIndexChanged only when the index actually changes, so
        ' this state is set directly. EnabledDisabledNext then disables OK unless some field is
        ' already ticked.
        Button2.Enabled = False
        OK_Button.Text = Functions.Lng("GLO00016")
        Me.EnabledDisabledNext()
        TabControl1.SelectedIndex = 0
        GlobalProcedurs.SendGAnalytics("FMassCorrection", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' Enables OK_Button when at least one field checkbox is ticked, so page two is not reached
    ''' with nothing chosen. Load calls it once. The CheckedChanged handlers in this class call it
    ''' for CheckBox1 to 5, 7, 9, 10, 11 and 15.
    ''' </summary>
    Sub EnabledDisabledNext()
        Dim EnabledButton As Boolean = False
        If Me.CheckBox1.Checked = True Then EnabledButton = True
        If Me.CheckBox2.Checked = True Then EnabledButton = True
        If Me.CheckBox3.Checked = True Then EnabledButton = True
        If Me.CheckBox4.Checked = True Then EnabledButton = True
        If Me.CheckBox5.Checked = True Then EnabledButton = True
        If Me.CheckBox9.Checked = True Then EnabledButton = True
        If Me.CheckBox11.Checked = True Then EnabledButton = True
        If Me.CheckBox10.Checked = True Then EnabledButton = True
        If Me.CheckBox13.Checked = True Then EnabledButton = True
        If Me.CheckBox12.Checked = True Then EnabledButton = True
        If Me.CheckBox17.Checked = True Then EnabledButton = True
        If Me.CheckBox18.Checked = True Then EnabledButton = True
        If Me.CheckBox19.Checked = True Then EnabledButton = True
        If Me.CheckBox21.Checked = True Then EnabledButton = True
        If Me.CheckBox22.Checked = True Then EnabledButton = True
        If Me.CheckBox23.Checked = True Then EnabledButton = True
        If Me.CheckBox16.Checked = True Then EnabledButton = True
        If Me.CheckBox26.Checked = True Then EnabledButton = True
        If Me.CheckBox29.Checked = True Then EnabledButton = True
        If Me.CheckBox30.Checked = True Then EnabledButton = True
        If Me.CheckBox31.Checked = True Then EnabledButton = True

        ' These boxes count only for recipes. They are hidden in menu mode, or their fields are
        ' handled only in the recipe branches of SelectEvent and ActionMassCorrection.
        If FIsMenu.Checked = False Then
            If Me.CheckBox7.Checked = True Then EnabledButton = True
            If Me.CheckBox6.Checked = True Then EnabledButton = True
            If Me.CheckBox15.Checked = True Then EnabledButton = True
            If Me.CheckBox8.Checked = True Then EnabledButton = True
            If Me.CheckBox14.Checked = True Then EnabledButton = True
            If Me.CheckBox20.Checked = True Then EnabledButton = True
            If Me.CheckBox24.Checked = True Then EnabledButton = True
            If Me.CheckBox25.Checked = True Then EnabledButton = True
            If Me.CheckBox27.Checked = True Then EnabledButton = True
            If Me.CheckBox28.Checked = True Then EnabledButton = True
        End If

        OK_Button.Enabled = EnabledButton
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Page one: builds page two from the ticked fields. Page two: runs the search or the
        ' correction. Each field of page two is a row of TableLayoutPanel6 that gets height 23 or
        ' 0 together with its label and inputs. The row index used for each field must therefore
        ' match where the designer placed its controls.
        If TabControl1.SelectedIndex = 0 Then
            ' The tab control stays hidden while the rows are resized and is shown again at the
            ' end of this branch. Selecting page two raises SelectedIndexChanged, which enables
            ' Back and switches the OK caption.
            TabControl1.Visible = False
            TabControl1.SelectedIndex = 1
            Dim ReadyOnly_Val As Boolean

            ' Row rules on this page: the name and owner rows appear for searches only.
            ' Ingredients, procedure, picture and video appear for recipe searches only. Servings
            ' and conversion appear for recipe corrections only. Author, web, unit, bio, country
            ' and language appear for recipes in both modes. All other rows follow their checkbox
            ' alone.
            If FIsSearch.Checked Then
                ReadyOnly_Val = CheckBox16.Checked
            Else
                ReadyOnly_Val = False
            End If
            Me.Label36.Visible = ReadyOnly_Val
            Me.FTName.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(1).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(1).Height = 0
            End If

            ' The category row shows TextBox1 with the chosen names and Button7 to open the
            ' picker. The IDs themselves sit in the hidden FTCategory.
            Me.Label3.Visible = Me.CheckBox1.Checked
            Me.Button7.Visible = Me.CheckBox1.Checked
            Me.TextBox1.Visible = Me.CheckBox1.Checked
            If Me.CheckBox1.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(2).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(2).Height = 0
            End If

            ' Not binds tighter than Or here, so the row is hidden when this is not a search or
            ' when it is a menu. SelectEvent adds the ingredient condition only in its recipe
            ' branch, together with the join it needs.
            If Not FIsSearch.Checked Or FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox24.Checked
            End If
            Me.Label37.Visible = ReadyOnly_Val
            Me.FTIngredients.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(3).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(3).Height = 0
            End If

            If Not FIsSearch.Checked Or FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox25.Checked
            End If
            Me.Label38.Visible = ReadyOnly_Val
            Me.FTProcedure.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(4).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(4).Height = 0
            End If

            ' Both ends of the date range are shown in every mode, though a correction writes only
            ' FTDate to rDate.
            ReadyOnly_Val = CheckBox2.Checked
            Me.Label4.Visible = ReadyOnly_Val
            Me.FTDate.Visible = ReadyOnly_Val
            Me.FTDateTo.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(5).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(5).Height = 0
            End If

            If FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox3.Checked
            End If
            Me.Label19.Visible = ReadyOnly_Val
            Me.FTAuthor.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(6).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(6).Height = 0
            End If

            If FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox4.Checked
            End If
            Me.Label11.Visible = ReadyOnly_Val
            Me.Label20.Visible = ReadyOnly_Val
            Me.FTWWW1.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(7).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(7).Height = 0
            End If

            Me.Label90.Visible = Me.CheckBox5.Checked
            Me.FTComment.Visible = Me.CheckBox5.Checked
            If Me.CheckBox5.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(8).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(8).Height = 0
            End If
            Me.Label5.Visible = Me.CheckBox9.Checked
            Me.Label30.Visible = Me.CheckBox9.Checked
            ' FTTime_hour takes the checkbox state first, and the other hour, minute and label
            ' controls copy its visibility. It must therefore be assigned before the lines that
            ' follow.
            Me.FTTime_hour.Visible = Me.CheckBox9.Checked
            Me.FTTime_min.Visible = Me.FTTime_hour.Visible
            Me.FTTime_hour2.Visible = Me.FTTime_hour.Visible
            Me.FTTime_min2.Visible = Me.FTTime_hour.Visible
            Me.Label21.Visible = Me.FTTime_hour.Visible
            Me.Label7.Visible = Me.FTTime_hour.Visible
            Me.Label31.Visible = Me.FTTime_hour.Visible
            Me.Label32.Visible = Me.FTTime_hour.Visible
            Me.Label33.Visible = Me.FTTime_hour.Visible
            If Me.CheckBox9.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(9).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(9).Height = 0
            End If

            ' The servings count is writable only for recipe corrections; SelectEvent builds no
            ' condition for it.
            If FIsMenu.Checked Or FIsSearch.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox7.Checked
            End If
            Me.Label6.Visible = ReadyOnly_Val
            Me.FTBodyCount.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(10).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(10).Height = 0
            End If

            If FIsMenu.Checked Or FIsSearch.Checked Then
                ReadyOnly_Val = False
            Else
                ' FTNotConversion is shown for recipe corrections only. ActionMassCorrection
                ' stores the opposite of its tick.
                ReadyOnly_Val = CheckBox6.Checked
            End If
            Me.Label12.Visible = ReadyOnly_Val
            Me.FTNotConversion.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(11).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(11).Height = 0
            End If

            If FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox8.Checked
            End If
            Me.Label10.Visible = ReadyOnly_Val
            Me.FTUnit.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(12).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(12).Height = 0
            End If

            If FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox15.Checked
            End If
            Me.Label15.Visible = ReadyOnly_Val
            Me.FTIsBio.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(13).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(13).Height = 0
            End If

            ' Rating row: its five pictures call SetRatingValue, which stores the value in
            ' FTRatingA and ticks CheckBox11.
            Me.Label8.Visible = Me.CheckBox11.Checked
            Me.FRatA1.Visible = Me.CheckBox11.Checked
            Me.FRatA2.Visible = Me.CheckBox11.Checked
            Me.FRatA3.Visible = Me.CheckBox11.Checked
            Me.FRatA4.Visible = Me.CheckBox11.Checked
            Me.FRatA5.Visible = Me.CheckBox11.Checked
            If Me.CheckBox11.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(14).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(14).Height = 0
            End If


            If Not FIsSearch.Checked Then
                ReadyOnly_Val = False
            Else
                ' The owner row exists for searches only, since a correction never writes
                ' rOwner_ID.
                ReadyOnly_Val = CheckBox26.Checked
            End If
            Me.Label39.Visible = ReadyOnly_Val
            Me.FTIsOwner.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(15).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(15).Height = 0
            End If


            Me.Label13.Visible = Me.CheckBox10.Checked
            Me.FTVerifing.Visible = Me.CheckBox10.Checked
            If Me.CheckBox10.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(16).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(16).Height = 0
            End If

            ' Difficulty row: its pictures go through SetRatingValue into FTRatingB, and the row
            ' is tied to CheckBox13.
            Me.Label9.Visible = Me.CheckBox13.Checked
            Me.FRatB1.Visible = Me.CheckBox13.Checked
            Me.FRatB2.Visible = Me.CheckBox13.Checked
            Me.FRatB3.Visible = Me.CheckBox13.Checked
            Me.FRatB4.Visible = Me.CheckBox13.Checked
            Me.FRatB5.Visible = Me.CheckBox13.Checked
            If Me.CheckBox13.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(17).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(17).Height = 0
            End If

            Me.Label14.Visible = Me.CheckBox12.Checked
            Me.FTFavourite.Visible = Me.CheckBox12.Checked
            If Me.CheckBox12.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(18).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(18).Height = 0
            End If

            If Not FIsSearch.Checked Or FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox27.Checked
            End If
            Me.Label40.Visible = ReadyOnly_Val
            Me.FTIsPicture.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(19).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(19).Height = 0
            End If

            If Not FIsSearch.Checked Or FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox28.Checked
            End If
            Me.Label43.Visible = ReadyOnly_Val
            Me.FTIsVideo.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(20).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(20).Height = 0
            End If

            If FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox14.Checked
            End If
            Me.Label16.Visible = ReadyOnly_Val
            Me.FTCountry.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(21).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(21).Height = 0
            End If

            If FIsMenu.Checked Then
                ReadyOnly_Val = False
            Else
                ReadyOnly_Val = CheckBox20.Checked
            End If
            Me.Label18.Visible = ReadyOnly_Val
            Me.FTLanguage.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(22).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(22).Height = 0
            End If

            Me.Label22.Visible = Me.CheckBox17.Checked
            ' When ticked, energy and the three nutrient rows show both inputs, in edit mode too.
            ' SelectEvent uses the pair as a range, while ActionMassCorrection reads only the
            ' first input.
            Me.FTEnergyValue.Visible = Me.CheckBox17.Checked
            Me.FTEnergyValue2.Visible = Me.CheckBox17.Checked
            If Me.CheckBox17.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(23).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(23).Height = 0
            End If
            Me.Label44.Visible = Me.CheckBox29.Checked
            Me.FTProtein.Visible = Me.CheckBox29.Checked
            Me.FTProtein2.Visible = Me.CheckBox29.Checked
            If Me.CheckBox29.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(24).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(24).Height = 0
            End If
            Me.Label45.Visible = Me.CheckBox30.Checked
            Me.FTCarbohydrate.Visible = Me.CheckBox30.Checked
            Me.FTCarbohydrate2.Visible = Me.CheckBox30.Checked
            If Me.CheckBox30.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(25).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(25).Height = 0
            End If
            Me.Label46.Visible = Me.CheckBox31.Checked
            Me.FTFats.Visible = Me.CheckBox31.Checked
            Me.FTFats2.Visible = Me.CheckBox31.Checked
            If Me.CheckBox31.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(26).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(26).Height = 0
            End If

            Me.Label17.Visible = Me.CheckBox18.Checked
            Me.FTTag.Visible = Me.CheckBox18.Checked
            If Me.CheckBox18.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(27).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(27).Height = 0
            End If

            Me.Label23.Visible = Me.CheckBox19.Checked
            Me.FTSubCategory.Visible = Me.CheckBox19.Checked
            If Me.CheckBox19.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(28).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(28).Height = 0
            End If

            ' User-field rows 29, 30 and 31 belong to fields 1, 2 and 3. They are driven by
            ' CheckBox21, CheckBox23 and CheckBox22 in that order.
            Me.FLUserItem1.Visible = Me.CheckBox21.Checked
            Me.FTUserItem1.Visible = Me.CheckBox21.Checked
            If Me.CheckBox21.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(29).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(29).Height = 0
            End If
            Me.FLUserItem2.Visible = Me.CheckBox23.Checked
            Me.FTUserItem2.Visible = Me.CheckBox23.Checked
            If Me.CheckBox23.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(30).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(30).Height = 0
            End If
            Me.FLUserItem3.Visible = Me.CheckBox22.Checked
            Me.FTUserItem3.Visible = Me.CheckBox22.Checked
            If Me.CheckBox22.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(31).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(31).Height = 0
            End If
            ' The scroll position returns to the top each time page two is built.
            TableLayoutPanel6.VerticalScroll.Value = 0
            If Me.FIsSearch.Checked = False Then
                ' UBound gives the last index, so three selected IDs (indexes 0 to 2) show 3.
                ' Empty entries are counted here, although ActionMassCorrection skips them.
                FInfoText.Text = Functions.Lng("MAC00002") & ": " & (UBound(Main.SelectedIds, 1) + 1)
                FInfoText.Visible = True
                FInfoIcon.Visible = True
            End If

            TabControl1.Visible = True
        Else
            ' Second OK in search mode: the filter is stored in Main.App and also passed to the
            ' grid loader as its third argument. The main search box is reset to white and the
            ' main form switches to the matching tab.
            If FIsSearch.Checked Then
                If FIsMenu.Checked = True Then
                    Main.App.QuickOmezeniMenu2 = SelectEvent()
                    FMain.FTHledejText2.BackColor = System.Drawing.Color.White
                    FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabMenu")
                    ' The sort text is App.DefaultRazeni2 and App.DefaultRazeniSmer2 joined by one
                    ' space. The recipe branch below does the same with the non-menu settings.
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, "", Main.App.QuickOmezeniMenu2, "", "", FMain.FTInfo, "")

                Else
                    Main.App.QuickOmezeni1 = SelectEvent()
                    FMain.FTHledejText.BackColor = System.Drawing.Color.White
                    FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabRecipes")
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, "", Main.App.QuickOmezeni1, "", "", FMain.FTInfo, "")
                End If
                ' Only the search closes the form here; ActionMassCorrection closes it itself
                ' after writing and reloading.
                Me.Close()
            Else
                'Provedeni hromadne opravy
                ActionMassCorrection()
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Each CheckedChanged handler of this kind re-evaluates whether OK may be pressed.
        EnabledDisabledNext()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        EnabledDisabledNext()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        EnabledDisabledNext()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        EnabledDisabledNext()
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        EnabledDisabledNext()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Back returns to page one. SelectedIndexChanged then disables Back again and restores the
        ' OK caption, and the ticked fields keep their state.
        If TabControl1.SelectedIndex = 1 Then
            TabControl1.SelectedIndex = 0
        End If
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The page index drives the OK caption (GLO00016 on page one, GLO00018 on page two) and
        ' whether Back is enabled.
        If TabControl1.SelectedIndex = 0 Then
            Button2.Enabled = False
            OK_Button.Text = Functions.Lng("GLO00016")
        Else
            Button2.Enabled = True
            OK_Button.Text = Functions.Lng("GLO00018")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the dialog without searching or writing anything.
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Ticks each field checkbox, including ones that do not apply to the current mode.
        ' OK_Button_Click, SelectEvent and ActionMassCorrection apply the mode rules to those.
        ' Each change raises CheckedChanged, so the handlers above run EnabledDisabledNext along
        ' the way.
        Me.CheckBox1.Checked = True
        Me.CheckBox2.Checked = True
        Me.CheckBox3.Checked = True
        Me.CheckBox4.Checked = True
        Me.CheckBox5.Checked = True
        Me.CheckBox9.Checked = True
        Me.CheckBox7.Checked = True
        Me.CheckBox6.Checked = True
        Me.CheckBox16.Checked = True
        Me.CheckBox24.Checked = True
        Me.CheckBox25.Checked = True
        Me.CheckBox26.Checked = True
        Me.CheckBox27.Checked = True
        Me.CheckBox28.Checked = True
        Me.CheckBox15.Checked = True
        Me.CheckBox8.Checked = True
        Me.CheckBox11.Checked = True
        Me.CheckBox10.Checked = True
        Me.CheckBox13.Checked = True
        Me.CheckBox12.Checked = True
        Me.CheckBox14.Checked = True
        Me.CheckBox20.Checked = True
        Me.CheckBox17.Checked = True
        Me.CheckBox18.Checked = True
        Me.CheckBox19.Checked = True
        Me.CheckBox29.Checked = True
        Me.CheckBox30.Checked = True
        Me.CheckBox31.Checked = True
        ' A user field is ticked only when App enables it, since its checkbox is hidden otherwise.
        If Main.App.UserFieldDefVisible1 Then
            Me.CheckBox21.Checked = True
        Else
            Me.CheckBox21.Checked = False
        End If
        If Main.App.UserFieldDefVisible2 Then
            Me.CheckBox23.Checked = True
        Else
            Me.CheckBox23.Checked = False
        End If
        If Main.App.UserFieldDefVisible3 Then
            Me.CheckBox22.Checked = True
        Else
            Me.CheckBox22.Checked = False
        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Clears every field checkbox, the three user fields included. A box that was already
        ' clear raises no CheckedChanged.
        Me.CheckBox1.Checked = False
        Me.CheckBox2.Checked = False
        Me.CheckBox3.Checked = False
        Me.CheckBox4.Checked = False
        Me.CheckBox5.Checked = False
        Me.CheckBox9.Checked = False
        Me.CheckBox7.Checked = False
        Me.CheckBox6.Checked = False
        Me.CheckBox16.Checked = False
        Me.CheckBox24.Checked = False
        Me.CheckBox25.Checked = False
        Me.CheckBox26.Checked = False
        Me.CheckBox27.Checked = False
        Me.CheckBox28.Checked = False
        Me.CheckBox15.Checked = False
        Me.CheckBox8.Checked = False
        Me.CheckBox11.Checked = False
        Me.CheckBox10.Checked = False
        Me.CheckBox13.Checked = False
        Me.CheckBox12.Checked = False
        Me.CheckBox14.Checked = False
        Me.CheckBox20.Checked = False
        Me.CheckBox17.Checked = False
        Me.CheckBox18.Checked = False
        Me.CheckBox19.Checked = False
        Me.CheckBox21.Checked = False
        Me.CheckBox22.Checked = False
        Me.CheckBox23.Checked = False
        Me.CheckBox29.Checked = False
        Me.CheckBox30.Checked = False
        Me.CheckBox31.Checked = False
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        Call EnabledDisabledNext()
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        Call EnabledDisabledNext()
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        Call EnabledDisabledNext()
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        Call EnabledDisabledNext()
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        Call EnabledDisabledNext()
    End Sub

    ''' <summary>
    ''' Builds the search filter from the fields ticked on the first page and the values entered on
    ''' the second, for LoadRecipesToGridQuick (QuickOmezeni1) or LoadRecipeMenuToGridQuick
    ''' (QuickOmezeniMenu2). The recipe filter brings its own ingredient join and WHERE, because the
    ''' recipe loader appends a text that holds "WHERE" as it is. Values are escaped with
    ''' CleanString/SaveField. Empty texts, and recipe-only fields in menu mode, are left out.
    ''' </summary>
    Private Function SelectEvent() As String
        Dim mWhere As String = ""
        ' Menus keep category links in CATEGORIESMENULINK and use tag link type 1. Recipes use
        ' CATEGORIESLINK and type 0.
        Dim mLinkTable As String = "CATEGORIESLINK"
        Dim mTypeLink As String = "0"
        If FIsMenu.Checked Then
            mLinkTable = "CATEGORIESMENULINK"
            mTypeLink = "1"
        End If

        ' A blank text adds no condition. SplitSearch gets the cleaned text and the column, and
        ' its result is wrapped in parentheses so its own terms stay grouped against the
        ' surrounding ANDs.
        If CheckBox16.Checked And Trim(FTName.Text) <> "" Then mWhere &= "(" & SplitSearch(CleanString(FTName.Text), "A.rName", False) & ") AND "
        ' mSQLList returns "" when no category is chosen, and then no condition is added, since IN
        ' () would not be valid SQL. The IDs pass through SaveField with type 1, tags below with
        ' type 0.
        If CheckBox1.Checked And mSQLList(FTCategory.Text, 1) <> "" Then mWhere &= "A.rID IN (SELECT ITEM_ID FROM " & mLinkTable & " WHERE RCATEGORY_ID IN (" & mSQLList(FTCategory.Text, 1) & ")) AND "
        ' Dates are compared as integers from eDateToInteger. Load presets the range from
        ' 1900-01-01 to today.
        If CheckBox2.Checked Then mWhere &= mRangeWhere("A.rDate", eDateToInteger(FTDate.Value), eDateToInteger(FTDateTo.Value)) & " AND "
        If CheckBox5.Checked And Trim(FTComment.Text) <> "" Then mWhere &= "(" & SplitSearch(CleanString(FTComment.Text), "A.rNote", False) & ") AND "
        ' Time is compared in minutes. For example, 1 h 30 min and 2 h 0 min give 90 and 120 and a
        ' BETWEEN; a "to" of 0 h 0 min is below 90, so mRangeWhere gives rTime >= 90.
        If CheckBox9.Checked Then mWhere &= mRangeWhere("A.rTime", FTTime_hour.Value * 60 + FTTime_min.Value, FTTime_hour2.Value * 60 + FTTime_min2.Value) & " AND "
        ' The rating range runs from FTRatingA to FTRatingD, filled by the A and D picture rows. A
        ' cleared rating gives 0, a valid lower bound.
        If CheckBox11.Checked Then mWhere &= mRangeWhere("A.rRating", FTRatingA.Value, FTRatingD.Value) & " AND "
        If CheckBox26.Checked Then
            ' Ticked matches records owned by App.Ekucharka_ID. Unticked matches all others:
            ' COALESCE turns a NULL owner into '' so such records pass the <> test, since
            ' comparing NULL with <> is never true in SQL.
            If FTIsOwner.Checked Then
                mWhere &= "A.rOwner_ID = " & SaveField(App.Ekucharka_ID, 0) & " AND "
            Else
                mWhere &= "COALESCE(A.rOwner_ID, '') <> " & SaveField(App.Ekucharka_ID, 0) & " AND "
            End If
        End If
        ' COALESCE counts a NULL flag as 0, so records never set match an unticked FTVerifing. The
        ' same holds for rFavourite and rIsBio below.
        If CheckBox10.Checked Then mWhere &= "COALESCE(A.rVerifing, 0) = " & SaveField(CStr(FTVerifing.Checked), 2) & " AND "
        ' The rDifficulty range runs from FTRatingB to FTRatingC.
        If CheckBox13.Checked Then mWhere &= mRangeWhere("A.rDifficulty", FTRatingB.Value, FTRatingC.Value) & " AND "
        If CheckBox12.Checked Then mWhere &= "COALESCE(A.rFavourite, 0) = " & SaveField(CStr(FTFavourite.Checked), 2) & " AND "
        If CheckBox17.Checked Then mWhere &= mRangeWhere("A.rEnergyValue", FTEnergyValue.Value, FTEnergyValue2.Value) & " AND "
        If CheckBox29.Checked Then mWhere &= mRangeWhere("A.RPROTEIN", FTProtein.Value, FTProtein2.Value) & " AND "
        If CheckBox30.Checked Then mWhere &= mRangeWhere("A.RCARBOHYDRATE", FTCarbohydrate.Value, FTCarbohydrate2.Value) & " AND "
        If CheckBox31.Checked Then mWhere &= mRangeWhere("A.RFATS", FTFats.Value, FTFats2.Value) & " AND "
        ' Tags are matched by their text through the TAGS table, with the link type chosen above.
        If CheckBox18.Checked And mSQLList(FTTag.Text, 0) <> "" Then mWhere &= "A.rID IN (SELECT L.RLINK_ID FROM TAGSLINK L INNER JOIN TAGS T ON T.RID = L.RTAG_ID WHERE L.RTYPELINK = " & mTypeLink & " AND T.RTEXT IN (" & mSQLList(FTTag.Text, 0) & ")) AND "
        ' The list position of FTSubCategory is used as the ID, and no selection (-1) becomes 0
        ' through Math.Max. ActionMassCorrection writes the same value.
        If CheckBox19.Checked Then mWhere &= "A.rSubCategory_ID = " & SaveField(CStr(Math.Max(FTSubCategory.SelectedIndex, 0)), 1) & " AND "
        ' User fields are compared by the number mConvertUserFieldToInt returns for the chosen
        ' text and field number 1, 2 or 3.
        If CheckBox21.Checked Then mWhere &= "A.rUserItem1_ID = " & mConvertUserFieldToInt(FTUserItem1.Text, 1) & " AND "
        If CheckBox23.Checked Then mWhere &= "A.rUserItem2_ID = " & mConvertUserFieldToInt(FTUserItem2.Text, 2) & " AND "
        If CheckBox22.Checked Then mWhere &= "A.rUserItem3_ID = " & mConvertUserFieldToInt(FTUserItem3.Text, 3) & " AND "

        ' Recipe branch: it adds the recipe-only conditions and then wraps the text as "LEFT JOIN
        ' Ingredients I ... WHERE <conditions> A.rIsErrorRecipe=0". Ticking only CheckBox15 with
        ' FTIsBio ticked gives the join, WHERE, the rIsBio test against SaveField of "True", AND
        ' and the rIsErrorRecipe test. Menu mode returns the bare conditions.
        If FIsMenu.Checked = False Then
            ' I.rCaption refers to the Ingredients join added at the end of this branch.
            If CheckBox24.Checked And Trim(FTIngredients.Text) <> "" Then mWhere &= "(" & SplitSearch(CleanString(FTIngredients.Text), "I.rCaption", False) & ") AND "
            If CheckBox25.Checked And Trim(FTProcedure.Text) <> "" Then mWhere &= "(" & SplitSearch(CleanString(FTProcedure.Text), "A.rProcedure", False) & ") AND "
            If CheckBox3.Checked And Trim(FTAuthor.Text) <> "" Then mWhere &= "(" & SplitSearch(CleanString(FTAuthor.Text), "A.rAuthor", False) & ") AND "
            If CheckBox4.Checked And Trim(FTWWW1.Text) <> "" Then mWhere &= "(" & SplitSearch(CleanString(FTWWW1.Text), "A.rWww", False) & ") AND "
            ' Unit and language go through mEqualWhere, so an empty choice matches records with no
            ' value.
            If CheckBox8.Checked Then mWhere &= mEqualWhere("A.rUnit", SaveField(FTUnit.Text, 0)) & " AND "
            If CheckBox15.Checked Then mWhere &= "COALESCE(A.rIsBio, 0) = " & SaveField(CStr(FTIsBio.Checked), 2) & " AND "
            ' Picture and video are tested only for being present or absent, not for their
            ' content.
            If CheckBox27.Checked Then mWhere &= "A.rPicture IS " & IIf(FTIsPicture.Checked, "NOT NULL", "NULL") & " AND "
            If CheckBox28.Checked Then mWhere &= "A.rVideo IS " & IIf(FTIsVideo.Checked, "NOT NULL", "NULL") & " AND "
            ' Country is compared by the ID eCountryToID finds for the chosen name.
            ' ActionMassCorrection writes that ID too.
            If CheckBox14.Checked Then mWhere &= "A.rCountry_ID = " & eCountryToID(FTCountry.Text) & " AND "
            If CheckBox20.Checked Then mWhere &= mEqualWhere("A.rLanguage", SaveField(FTLanguage.Text, 0)) & " AND "
            ' Recipes marked as faulty stay out of the search, as in the other recipe lists.
            mWhere = "LEFT JOIN Ingredients I ON A.rID=I.rRecipe_ID WHERE " & mWhere & "A.rIsErrorRecipe=0"
        End If

        ' Each condition ends with " AND ", the same text handed to RightDel. The recipe text ends
        ' with the rIsErrorRecipe test instead.
        Return RightDel(mWhere, " AND ")
    End Function

    ''' <summary>
    ''' From-to condition; a "to" value below "from" means no upper bound.
    ''' </summary>
    Private Function mRangeWhere(ByVal mField As String, ByVal mFrom As Decimal, ByVal mTo As Decimal) As String
        ' Both bounds are inclusive. From 200 to 100 gives only field >= 200, and equal bounds
        ' such as 5 and 5 give BETWEEN 5 AND 5, an exact match.
        If mTo < mFrom Then Return mField & " >= " & SaveField(CStr(mFrom), 1)
        Return mField & " BETWEEN " & SaveField(CStr(mFrom), 1) & " AND " & SaveField(CStr(mTo), 1)
    End Function

    ''' <summary>
    ''' Equality with a SaveField value; an empty value (NULL) matches empty fields.
    ''' </summary>
    Private Function mEqualWhere(ByVal mField As String, ByVal mSQLValue As String) As String
        ' In SQL "= NULL" matches nothing, so a NULL from SaveField becomes IS NULL.
        If mSQLValue = "NULL" Then Return mField & " IS NULL"
        Return mField & " = " & mSQLValue
    End Function

    ''' <summary>
    ''' Turns a comma list (category IDs, tags) into a SaveField list for IN (...); "" when empty.
    ''' </summary>
    Private Function mSQLList(ByVal mText As String, ByVal mTyp As Integer) As String
        Dim mList As String = ""
        ' Blank items are skipped. "3, 7,,12" gives three SaveField values joined by ", ", and a
        ' text with no items gives "".
        For Each mItem As String In Split(mText, ",")
            If Trim(mItem) <> "" Then mList &= SaveField(Trim(mItem), mTyp) & ", "
        Next
        Return RightDel(mList, ", ")
    End Function

    ''' <summary>
    ''' Writes the values of the ticked fields to every recipe or menu in SelectedIds with one
    ''' parameterized UPDATE, sets categories and tags (kept and added to when FCOldValues is
    ''' ticked, replaced otherwise), then closes and reloads the grid. Search-only fields, and
    ''' recipe-only fields in menu mode, are not written.
    ''' </summary>
    Private Sub ActionMassCorrection()
        ' The command text starts empty. AddSetField appends "field = @field" pairs, so until it
        ' is wrapped below the text holds only the SET list.
        Dim mCommand As New FirebirdSql.Data.FirebirdClient.FbCommand("", Firebird.myConnection)

        ' Only the first input of each range is written. The "to" inputs matter only to
        ' SelectEvent.
        If CheckBox2.Checked Then AddSetField(mCommand, "rDate", eDateToInteger(FTDate.Value))
        If CheckBox5.Checked Then AddSetField(mCommand, "rNote", FTComment.Text)
        ' Time is stored in minutes: 1 h 15 min gives 75.
        If CheckBox9.Checked Then AddSetField(mCommand, "rTime", CInt(FTTime_hour.Value * 60 + FTTime_min.Value))
        ' Rating and difficulty are written from FTRatingA and FTRatingB, as set by their picture
        ' rows; a cleared rating writes 0.
        If CheckBox11.Checked Then AddSetField(mCommand, "rRating", CInt(FTRatingA.Value))
        If CheckBox10.Checked Then AddSetField(mCommand, "rVerifing", eBolToInt(FTVerifing.Checked))
        If CheckBox13.Checked Then AddSetField(mCommand, "rDifficulty", CInt(FTRatingB.Value))
        If CheckBox12.Checked Then AddSetField(mCommand, "rFavourite", eBolToInt(FTFavourite.Checked))
        If CheckBox17.Checked Then AddSetField(mCommand, "rEnergyValue", FTEnergyValue.Value)
        If CheckBox29.Checked Then AddSetField(mCommand, "RPROTEIN", FTProtein.Value)
        If CheckBox30.Checked Then AddSetField(mCommand, "RCARBOHYDRATE", FTCarbohydrate.Value)
        If CheckBox31.Checked Then AddSetField(mCommand, "RFATS", FTFats.Value)
        ' As in SelectEvent, the list position is stored as the subcategory ID, with no selection
        ' giving 0.
        If CheckBox19.Checked Then AddSetField(mCommand, "rSubCategory_ID", Math.Max(FTSubCategory.SelectedIndex, 0))
        If CheckBox21.Checked Then AddSetField(mCommand, "rUserItem1_ID", mConvertUserFieldToInt(FTUserItem1.Text, 1))
        If CheckBox23.Checked Then AddSetField(mCommand, "rUserItem2_ID", mConvertUserFieldToInt(FTUserItem2.Text, 2))
        If CheckBox22.Checked Then AddSetField(mCommand, "rUserItem3_ID", mConvertUserFieldToInt(FTUserItem3.Text, 3))
        ' Recipe-only columns are written only when not in menu mode, matching the rows
        ' OK_Button_Click showed.
        If FIsMenu.Checked = False Then
            If CheckBox3.Checked Then AddSetField(mCommand, "rAuthor", FTAuthor.Text)
            If CheckBox4.Checked Then AddSetField(mCommand, "rWww", FTWWW1.Text)
            If CheckBox7.Checked Then AddSetField(mCommand, "rBodyCount", CInt(FTBodyCount.Value))
            ' The box reads "recalculate ingredients", so the stored flag is its opposite.
            If CheckBox6.Checked Then AddSetField(mCommand, "rNoConversion", eBolToInt(Not FTNotConversion.Checked))
            If CheckBox8.Checked Then AddSetField(mCommand, "rUnit", FTUnit.Text)
            If CheckBox15.Checked Then AddSetField(mCommand, "rIsBio", eBolToInt(FTIsBio.Checked))
            If CheckBox14.Checked Then AddSetField(mCommand, "rCountry_ID", eCountryToID(FTCountry.Text))
            If CheckBox20.Checked Then AddSetField(mCommand, "rLanguage", FTLanguage.Text)
        End If

        ' Taken before wrapping, since the wrapped text is never empty. With only categories or
        ' tags ticked no UPDATE runs, but the link updates in the loop still do.
        Dim mIsUpdate As Boolean = (mCommand.CommandText <> "")
        If FIsMenu.Checked Then
            mCommand.CommandText = "UPDATE DININGMENU SET " & mCommand.CommandText & " WHERE rID = @rID"
        Else
            mCommand.CommandText = "UPDATE Recipe SET " & mCommand.CommandText & " WHERE rID = @rID"
        End If
        ' @rID is added after the SET parameters, and its value is replaced for each record, so
        ' one command serves all IDs.
        mCommand.Parameters.Add("@rID", FirebirdSql.Data.FirebirdClient.FbDbType.VarChar)

        Try
            ' If OpenSQLConnection returns False nothing is written, yet the form still closes and
            ' the grid reloads below.
            If OpenSQLConnection("") = True Then
                For Each mID As String In Main.SelectedIds
                    ' Empty IDs in SelectedIds are skipped.
                    If mID <> "" Then
                        If mIsUpdate Then
                            mCommand.Parameters("@rID").Value = mID
                            mCommand.ExecuteNonQuery()
                        End If
                        If CheckBox1.Checked Then
                            ' Kept categories: the chosen ones are removed first, so adding them
                            ' again makes no duplicate link.
                            If FCOldValues.Checked And mSQLList(FTCategory.Text, 1) <> "" Then
                                If FIsMenu.Checked Then
                                    ExecuteSQL("DELETE FROM CATEGORIESMENULINK WHERE ITEM_ID = " & SaveField(mID, 0) & " AND RCATEGORY_ID IN (" & mSQLList(FTCategory.Text, 1) & ")", False)
                                Else
                                    ExecuteSQL("DELETE FROM CATEGORIESLINK WHERE ITEM_ID = " & SaveField(mID, 0) & " AND RCATEGORY_ID IN (" & mSQLList(FTCategory.Text, 1) & ")", False)
                                End If
                            End If
                            ' CategoryActualize gets the raw comma split of FTCategory.Text, with
                            ' any spaces, plus the menu flag and the keep flag.
                            CategoryActualize(mID, Split(FTCategory.Text, ","), FIsMenu.Checked, FCOldValues.Checked)
                        End If
                        ' Tags follow the same keep-or-replace flag as categories; there is no
                        ' delete-first step here.
                        If CheckBox18.Checked Then TagsActualize(mID, Split(FTTag.Text, ","), FIsMenu.Checked, FCOldValues.Checked)
                    End If
                Next
            End If
        Catch ex As Exception
            ' An exception ends the loop at the failing record. The log holds the UPDATE text even
            ' when a link update failed. The message box uses ERR00012 as its caption.
            WriteErrorLog("SQL:" & vbCrLf & mCommand.CommandText & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            MsgBox(ex.Message, MsgBoxStyle.Critical, Functions.Lng("ERR00012"))
        End Try
        ' The command is disposed after the Try block, whether or not an exception occurred.
        mCommand.Dispose()

        Me.Close()
        ' App.AppRedyUserAction is False while the main form reloads the recipe or menu node and
        ' True again afterwards.
        App.AppRedyUserAction = False
        If FIsMenu.Checked Then
            FMain.NodeSelectRecipeMenu(True, False)
        Else
            FMain.NodeSelectRecipe(True, False, Nothing)
        End If
        App.AppRedyUserAction = True
    End Sub

    ''' <summary>
    ''' Adds "field = @field" to the SET list held in the command text, with its value as a
    ''' parameter. Texts are stored as SaveField stores them: cleaned, and NULL when empty.
    ''' </summary>
    Private Sub AddSetField(ByVal mCommand As FirebirdSql.Data.FirebirdClient.FbCommand, ByVal mField As String, ByVal mValue As Object)
        ' Text values become DBNull when blank and otherwise pass through CleanString; numbers are
        ' added unchanged. For example, "  " for rNote stores NULL.
        If TypeOf mValue Is String Then
            If Trim(mValue) = "" Then mValue = DBNull.Value Else mValue = CleanString(mValue)
        End If
        ' After calls for rDate and rNote the text is "rDate = @rDate, rNote = @rNote". Parameter
        ' names repeat field names, so each field may be added once per command.
        If mCommand.CommandText <> "" Then mCommand.CommandText &= ", "
        mCommand.CommandText &= mField & " = @" & mField
        mCommand.Parameters.AddWithValue("@" & mField, mValue)
    End Sub

    ''' <summary>
    ''' A click on the n-th picture of a rating row stores n in the row's hidden value box (a click
    ''' on the picture of the current value clears it to 0), lights pictures 1 to n and ticks the
    ''' row's field on the first page.
    ''' </summary>
    Private Sub SetRatingValue(ByVal sender As Object, ByVal mValue As NumericUpDown, ByVal mPictures() As PictureBox, ByVal mCheck As CheckBox)
        ' The sender name is read late-bound, and its sixth character is the picture number:
        ' "FRatB4" gives 4. Clicking the picture of the current value gives 0. Rating 3 lights
        ' pictures 0 to 2 and turns off 3 and 4.
        Dim mRating As Integer = CInt(Mid(sender.Name, 6, 1))
        If mValue.Value = mRating Then mRating = 0
        mValue.Value = mRating
        For i As Integer = 0 To UBound(mPictures)
            If i < mRating Then mPictures(i).Image = My.Resources.rating_on Else mPictures(i).Image = My.Resources.rating_off
        Next
        mCheck.Checked = True
    End Sub

    Private Sub FRatA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FRatA1.Click, FRatA2.Click, FRatA3.Click, FRatA4.Click, FRatA5.Click
        ' The A and D rows are the lower and upper rating bounds and share CheckBox11. B and C
        ' below are the rDifficulty bounds and share CheckBox13.
        SetRatingValue(sender, FTRatingA, New PictureBox() {FRatA1, FRatA2, FRatA3, FRatA4, FRatA5}, CheckBox11)
    End Sub

    Private Sub FRatD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FRatD1.Click, FRatD2.Click, FRatD3.Click, FRatD4.Click, FRatD5.Click
        SetRatingValue(sender, FTRatingD, New PictureBox() {FRatD1, FRatD2, FRatD3, FRatD4, FRatD5}, CheckBox11)
    End Sub

    Private Sub FRatB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FRatB1.Click, FRatB2.Click, FRatB3.Click, FRatB4.Click, FRatB5.Click
        SetRatingValue(sender, FTRatingB, New PictureBox() {FRatB1, FRatB2, FRatB3, FRatB4, FRatB5}, CheckBox13)
    End Sub

    Private Sub FRatC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FRatC1.Click, FRatC2.Click, FRatC3.Click, FRatC4.Click, FRatC5.Click
        SetRatingValue(sender, FTRatingC, New PictureBox() {FRatC1, FRatC2, FRatC3, FRatC4, FRatC5}, CheckBox13)
    End Sub

    ''' <summary>
    ''' Category picker; the chosen IDs go to the hidden FTCategory and their names to TextBox1.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' FCategory is used through its shared instance. It gets the mode and the current IDs,
        ' loads its tree and starts with FChildCheck cleared.
        With FCategory
            .FIsMenu.Checked = FIsMenu.Checked
            .FTextValues.Text = FTCategory.Text
            .FLoadTree.Checked = True
            .FChildCheck.Checked = False
            .ShowDialog()

            ' An empty result leaves the choice unchanged. "DELALL" clears it.
            If .FTextValues.Text = "DELALL" Then
                FTCategory.Text = ""
            ElseIf .FTextValues.Text <> "" Then
                FTCategory.Text = .FTextValues.Text
            End If
            ' The shared FCategory is left out of menu mode once the dialog returns.
            .FIsMenu.Checked = False
        End With
        ' TextBox1 is refilled and CheckBox1 ticked even when the dialog returned no change.
        ShowSelectCategories(FTCategory.Text, TextBox1, FIsMenu.Checked)
        CheckBox1.Checked = True
    End Sub

    ''' <summary>
    ''' Adds the labels checked in FAddTag to the comma list in FTTag.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' CheckedItems is read after the dialog closes. With "soup" already present and "fast" and
        ' "cheap" checked, FTTag becomes "soup, fast, cheap"; a tag already in the list is
        ' appended again.
        FAddTag.ShowDialog()
        For Each mTag As String In FAddTag.FTagList.CheckedItems
            If Trim(FTTag.Text) <> "" Then FTTag.Text &= ", "
            FTTag.Text &= mTag
        Next
    End Sub

    ' A value entered on the second page ticks its field on the first page.
    Private Sub FTName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTName.TextChanged
        CheckBox16.Checked = True
    End Sub

    Private Sub FTIngredients_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTIngredients.TextChanged
        CheckBox24.Checked = True
    End Sub

    Private Sub FTProcedure_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTProcedure.TextChanged
        CheckBox25.Checked = True
    End Sub

    Private Sub FTAuthor_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTAuthor.TextChanged
        CheckBox3.Checked = True
    End Sub

    Private Sub FTComment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTComment.TextChanged
        CheckBox5.Checked = True
    End Sub

    Private Sub FTTag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTTag.TextChanged
        CheckBox18.Checked = True
    End Sub

    ''' <summary>
    ''' A new selection in a list ticks that field's checkbox, as typed text does above.
    ''' </summary>
    Private Sub FTCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTCountry.SelectedIndexChanged
        CheckBox14.Checked = True
    End Sub

    Private Sub FTLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTLanguage.SelectedIndexChanged
        CheckBox20.Checked = True
    End Sub

    Private Sub FTUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTUnit.SelectedIndexChanged
        CheckBox8.Checked = True
    End Sub

    Private Sub FTIsBio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTIsBio.CheckedChanged
        CheckBox15.Checked = True
    End Sub

    Private Sub FTIsOwner_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTIsOwner.CheckedChanged
        CheckBox26.Checked = True
    End Sub

    Private Sub FTIsPicture_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTIsPicture.CheckedChanged
        CheckBox27.Checked = True
    End Sub

    Private Sub FTIsVideo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTIsVideo.CheckedChanged
        CheckBox28.Checked = True
    End Sub

    ''' <summary>
    ''' Changing FTNotConversion ticks CheckBox6, whose write stores the opposite flag.
    ''' </summary>
    Private Sub FTNotConversion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTNotConversion.CheckedChanged
        CheckBox6.Checked = True
    End Sub

    Private Sub FTVerifing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTVerifing.CheckedChanged
        CheckBox10.Checked = True
    End Sub

    ''' <summary>
    ''' Changing either bound of a nutrient range ticks the field, since SelectEvent reads both.
    ''' </summary>
    Private Sub FTProtein_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTProtein.ValueChanged, FTProtein2.ValueChanged
        CheckBox29.Checked = True
    End Sub

    Private Sub FTCarbohydrate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTCarbohydrate.ValueChanged, FTCarbohydrate2.ValueChanged
        CheckBox30.Checked = True
    End Sub

    Private Sub FTFats_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FTFats.ValueChanged, FTFats2.ValueChanged
        CheckBox31.Checked = True
    End Sub

End Class
