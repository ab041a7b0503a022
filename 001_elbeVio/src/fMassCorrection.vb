Partial Public Class FMassCorrection
    Inherits System.Windows.Forms.Form

    Private Sub FMassCorrection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        FInfoText.Visible = False
        FInfoIcon.Visible = False

        ' The one-time setup below runs only while the caption still equals this designer literal.
        ' Further down the caption is replaced with a localized title, so this literal and the
        ' designer caption must stay identical, or no lists, user fields or date defaults get
        ' loaded.
        If Me.Text = "_Hromadná oprava" Then
            ' Tab headers are given a size of 0 by 1 pixel; paging in this form goes through
            ' OK_Button (forward) and Button2 (back).
            TabControl1.ItemSize = New System.Drawing.Size(0, 1)
            Functions.LokalForm(Me)
            'Nacteni kategorie a podkategorie
            GlobalProcedurs.NacteniSubKategorie(FTSubCategory)
            'Nacteni zemi puvodu
            GlobalProcedurs.NacteniZemi(FTCountry, False)
            'Uzivatelske definovana polozka 1
            If App.UserFieldDefVisible1 Then
                GlobalProcedurs.NacteniDefPolozek(FTUserItem1, 1)
            End If
            ' The caption, label and checkbox of each user-defined field follow its visibility
            ' flag; the value list is loaded only for visible fields.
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
            GlobalProcedurs.NacteniJazyku(FTLanguage, False, True)

            'Pridani harmonogramu pro DateFrom a DateTo
            Me.FTDate.Value = CDate("1.1.1900")
            ' Formatting and re-parsing drops the time of day, so the upper bound is today at
            ' midnight. Both CDate calls parse with the current culture, which must accept the
            ' day.month.year form.
            Me.FTDateTo.Value = CDate(Format(Now(), "dd.MM.yyyy"))
            'Info In usersfields 
            ToolTip.SetToolTip(FCOldValues, Functions.Lng("MAC00019"))
        End If
        'Pokud se nejedna o vyhledavani
        If FIsSearch.Checked = False Then
            ' The header icon marks the mode: edits for mass correction, search otherwise.
            PictureBox1.Image = My.Resources.FEdits
        Else
            PictureBox1.Image = My.Resources.FSearch
        End If
        ' The old-values option and its column are hidden by default; only a recipe mass
        ' correction shows them, at width 20.
        FCOldValues.Visible = False
        TableLayoutPanel33.ColumnStyles(1).Width = 0
        'Pokud se nejedna o vyhledavani
        If FIsSearch.Checked = False Then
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
            Dim ReadOnly_Val As Boolean = Not (FIsMenu.Checked)
            CheckBox3.Visible = ReadOnly_Val
            CheckBox4.Visible = ReadOnly_Val
            CheckBox7.Visible = ReadOnly_Val
            CheckBox6.Visible = ReadOnly_Val
            CheckBox15.Visible = ReadOnly_Val
            CheckBox8.Visible = ReadOnly_Val
            CheckBox14.Visible = ReadOnly_Val
            CheckBox20.Visible = ReadOnly_Val
            ' The second boxes hold the upper bounds of ranges and are used only when searching.
            FTTime_hour2.Visible = False
            FTTime_min2.Visible = False
            FTEnergyValue2.Visible = False
            FTProtein2.Visible = False
            FTCarbohydrate2.Visible = False
            FTFats2.Visible = False
            'Nastaveni sirek sloupcu 
            TableLayoutPanel9.ColumnStyles(0).Width = 0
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
            TableLayoutPanel5.RowStyles(2).Height = 0
            TableLayoutPanel5.RowStyles(10).Height = 0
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
            ' The If below overrides rows 2, 6 and 10, so their final height depends on menu or
            ' recipe mode, not on these lines.
            TableLayoutPanel5.RowStyles(1).Height = 23
            TableLayoutPanel5.RowStyles(2).Height = 23
            TableLayoutPanel5.RowStyles(10).Height = 23
            TableLayoutPanel5.RowStyles(6).Height = 0

            'Nastaveni sirek radek
            If FIsMenu.Checked Then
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
        Button2.Enabled = False
        ' Set explicitly because assigning SelectedIndex = 0 below raises no SelectedIndexChanged
        ' when the first page is already selected, so that handler would not set the caption.
        OK_Button.Text = Functions.Lng("GLO00016")
        ' Sets OK's enabled state from the boxes' initial values, so the first page cannot advance
        ' with nothing ticked.
        Me.EnabledDisabledNext()
        TabControl1.SelectedIndex = 0
        ' Sends an analytics event for opening the form.
        GlobalProcedurs.SendGAnalytics("FMassCorrection", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' OK_Button is enabled only when at least one box that applies to the current mode is ticked.
    ''' Call this after any box changes, since this is where OK_Button.Enabled is derived from the
    ''' boxes.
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

        ' Recipe-only boxes count only outside menu mode. They are hidden for menus but can still
        ' be checked, for example by the select-all link.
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

    ''' <summary>
    ''' This is a two-step flow. On the first page the ticked boxes decide which rows of the second
    ''' page get a height of 23 and which collapse to 0. On the second page the same button runs the
    ''' search or the mass correction.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If TabControl1.SelectedIndex = 0 Then
            ' The tab control is hidden while rows are resized and made visible again at the end
            ' of this branch.
            TabControl1.Visible = False
            TabControl1.SelectedIndex = 1
            ' This flag is reused to mean "row is shown" for each row of TableLayoutPanel6, not as
            ' a read-only marker.
            Dim ReadyOnly_Val As Boolean

            ' The name row is shown only in search mode; in mass correction it stays collapsed
            ' even if CheckBox16 is ticked.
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

            Me.Label3.Visible = Me.CheckBox1.Checked
            Me.Button7.Visible = Me.CheckBox1.Checked
            Me.TextBox1.Visible = Me.CheckBox1.Checked
            If Me.CheckBox1.Checked = True Then
                Me.TableLayoutPanel6.RowStyles(2).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(2).Height = 0
            End If

            ' Not binds tighter than Or, so this reads (Not search) Or menu: the ingredients row
            ' appears only in a recipe search.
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

            ReadyOnly_Val = CheckBox2.Checked
            Me.Label4.Visible = ReadyOnly_Val
            Me.FTDate.Visible = ReadyOnly_Val
            Me.FTDateTo.Visible = ReadyOnly_Val
            If ReadyOnly_Val = True Then
                Me.TableLayoutPanel6.RowStyles(5).Height = 23
            Else
                Me.TableLayoutPanel6.RowStyles(5).Height = 0
            End If

            ' This is a recipe-only field, so for menus it is collapsed whatever the box says.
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
            ' In the time row, both hour/minute pairs and their labels follow the first hour box,
            ' which follows CheckBox9.
            Me.Label5.Visible = Me.CheckBox9.Checked
            Me.Label30.Visible = Me.CheckBox9.Checked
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

            ' Body count and conversion rows apply only to a recipe mass correction; menus and
            ' searches always collapse them.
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


            ' The owner row exists only in search, for recipes and menus alike.
            If Not FIsSearch.Checked Then
                ReadyOnly_Val = False
            Else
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

            ' Picture and video rows exist only in a recipe search.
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
            ' Scroll back to the top so the first shown row is visible after rows above it
            ' collapse or grow.
            TableLayoutPanel6.VerticalScroll.Value = 0
            If Me.FIsSearch.Checked = False Then
                ' SelectedIds is zero-based, so the count is UBound + 1; for example UBound 4
                ' shows 5. The array must exist, since UBound throws on Nothing; an empty array
                ' gives 0.
                FInfoText.Text = Functions.Lng("MAC00002") & ": " & (UBound(Main.SelectedIds, 1) + 1)
                FInfoText.Visible = True
                FInfoIcon.Visible = True
            End If

            TabControl1.Visible = True
        Else
            ' This is the second page. The filter from SelectEvent is stored in App before the
            ' grid reload, and the reload receives that stored value.
            If FIsSearch.Checked Then
                If FIsMenu.Checked = True Then
                    Main.App.QuickOmezeniMenu2 = SelectEvent()
                    FMain.FTHledejText2.BackColor = System.Drawing.Color.White
                    FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabMenu")
                    ' The sort argument is the default column and direction joined by one space.
                    LoadRecipeMenuToGridQuick(Main.App.DefaultRazeni2 & " " & Main.App.DefaultRazeniSmer2, "", Main.App.QuickOmezeniMenu2, "", "", FMain.FTInfo, "")

                Else
                    Main.App.QuickOmezeni1 = SelectEvent()
                    FMain.FTHledejText.BackColor = System.Drawing.Color.White
                    FMain.TabControl1.SelectedTab = FMain.TabControl1.TabPages.Item("FTabRecipes")
                    LoadRecipesToGridQuick(Main.App.DefaultRazeni & " " & Main.App.DefaultRazeniSmer, "", Main.App.QuickOmezeni1, "", "", FMain.FTInfo, "")
                End If
                ' The form closes here only after a search; a mass correction hands over to
                ' ActionMassCorrection instead.
                Me.Close()
            Else
                'Provedeni hromadne opravy
                ActionMassCorrection()
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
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

    ''' <summary>
    ''' Back works only from the second page to the first; the row layout is rebuilt on the next OK.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TabControl1.SelectedIndex = 1 Then
            TabControl1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Button2 is usable only on the second page, and OK's caption switches between the two steps.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            Button2.Enabled = False
            OK_Button.Text = Functions.Lng("GLO00016")
        Else
            Button2.Enabled = True
            OK_Button.Text = Functions.Lng("GLO00018")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is select-all. User-defined boxes are ticked only when their field is visible, so
    ''' hidden fields never take part. Assigning Checked raises CheckedChanged, which refreshes
    ''' OK_Button for boxes that have a handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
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

    ''' <summary>
    ''' This clears every box, including the user-defined ones regardless of their visibility.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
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

End Class
