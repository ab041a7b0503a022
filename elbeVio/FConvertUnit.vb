''' <summary>
''' Converts the quantity typed in FTQuantity from the unit in FTUnit into the unit in FTUnit_Event,
''' using each unit's rate from the ConversionUnits table. Changing the source unit or the quantity
''' reloads the target list when the source unit's type changes, then recalculates. Choosing a
''' target unit recalculates and stores it as App's default unit for that type. mNoChange is shared
''' by all handlers to suppress reactions while a list is refilled, and mOdlType remembers the last
''' loaded type.
''' </summary>
Public Class FConvertUnit
    Public mOdlType As String
    Public mNoChange As Boolean

    Private Sub FConvertUnit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set-up only runs for this exact caption; otherwise the lists stay empty and mCalculation
        ' shows the dots.
        If Me.Text = "_Prevod jednotek" Then
            mNoChange = False

            LokalForm(Me)

            NacteniJednotekConvert(Me.FTUnit, 99)
            Me.FTUnit.Text = FTUnit_initialize.Text
        End If

        SendGAnalytics("FConvertUnit", "Load", "", "", "")       ' Zaznamenani otevření formuláře
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub FTUnit_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTUnit.SelectedValueChanged
        If mNoChange = False Then
            mChangeUnit()
            mCalculation()
        End If
    End Sub

    Public Sub mChangeUnit()
        Dim mType As String = Firebird.SelectSQL("SELECT rType FROM ConversionUnits WHERE rCode = " & SaveField(Me.FTUnit.Text, 0))

        ' An unknown code or an unchanged type skips the reload, so the current target choice is
        ' kept.
        If mType <> "" And mOdlType <> mType Then
            If IsNumeric(mType) Then
                ' Refilling FTUnit_Event raises its SelectedValueChanged, which would otherwise
                ' recalculate and overwrite App defaults mid-load.
                mNoChange = True
                NacteniJednotekConvert(Me.FTUnit_Event, CInt(mType))
                mNoChange = False

                mOdlType = mType
            End If
        End If
    End Sub

    Public Sub mCalculation()
        Dim rWeight As Double
        Dim rOldUnit As Double
        Dim rNewUnit As Double
        If IsNumeric(Me.FTQuantity.Text) Then
            rWeight = CDbl(Me.FTQuantity.Text)
        Else
            rWeight = 0
        End If

        ' Zero, negative or non-numeric quantities fall through to the placeholder.
        If Me.FTUnit.SelectedIndex > -1 And Me.FTUnit_Event.SelectedIndex > -1 And rWeight > 0 Then
            rOldUnit = mCDbl(Firebird.SelectSQL("SELECT rUnitRate FROM ConversionUnits WHERE rCode = " & SaveField(FTUnit.Text, 0)))
            rNewUnit = mCDbl(Firebird.SelectSQL("SELECT rUnitRate FROM ConversionUnits WHERE rCode = " & SaveField(FTUnit_Event.Text, 0)))

            If rOldUnit > 0 And rNewUnit > 0 Then
                ' Result is quantity × old rate ÷ new rate, e.g. 2 with rates 1000 and 1 gives 2 /
                ' (1/1000) = 2000.
                FTQuantity_Event.Text = CStr(System.Math.Round(rWeight / (rNewUnit / rOldUnit), 2))
            Else
                FTQuantity_Event.Text = "................."
            End If
        Else
            FTQuantity_Event.Text = "................."
        End If
    End Sub

    Private Sub FTQuantity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mNoChange = False Then mCalculation()
    End Sub

    Private Sub FTUnit_Event_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTUnit_Event.SelectedValueChanged
        If mNoChange = False Then
            mCalculation()
            Dim mType As String = Firebird.SelectSQL("SELECT rType FROM ConversionUnits WHERE rCode = " & SaveField(Me.FTUnit_Event.Text, 0))
            If mType <> "" Then
                ' Only types "0" and "1" update a default; other types store nothing.
                If mType = "0" Then
                    App.DefaultCapacityUnit = FTUnit_Event.Text
                ElseIf mType = "1" Then
                    App.DefaultWeightUnit = FTUnit_Event.Text
                End If
            End If
        End If
    End Sub

    Private Sub FTQuantity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTQuantity.TextChanged
        If mNoChange = False Then

            mChangeUnit()
            mCalculation()

        End If
    End Sub
End Class
