''' <summary>
''' Adds or updates one NUTRITION row from the name in TextBox4 and five numeric controls. FEditID
''' holds the name of the row being edited, or is empty in add mode, and the Activated handler
''' unlocks the name box only in add mode. On OK a non-empty name is saved: by UPDATE when FEditID
''' matches an existing row, otherwise by INSERT, both with RSTATUS 1. A result of "OK" copies the
''' name into FReturnID, shows FOkDialog and closes the form, while any other result shows an error
''' and leaves the form open.
''' </summary>
Public Class FEditNutrition
    Private Sub FEditNutrition_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' This runs on every activation, so the lock follows the current FEditID rather than only
        ' its value at load.
        If FEditID.Text = "" Then
            TextBox4.Enabled = True
        Else
            TextBox4.Enabled = False
        End If
    End Sub
    Private Sub FEditNutrition_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' LokalForm runs only when the caption equals this exact string.
        If Me.Text = "_Nutriční hodnoty" Then Functions.LokalForm(Me)
        TextBox4.Select()
        GlobalProcedurs.SendGAnalytics("FEditNutrition", "Load", "", "", "")
    End Sub
    Private Sub FBStorno_Click(sender As Object, e As EventArgs) Handles FBStorno.Click
        Me.Close()
    End Sub
    Private Sub FBOK_Click(sender As Object, e As EventArgs) Handles FBOK.Click
        If TextBox4.Text = "" = False Then
            Dim result As String = ""
            If FEditID.Text = "" = False Then
                ' If FEditID names no existing row, the INSERT branch runs instead, so the values
                ' are still stored.
                If Functions.mCIntPlus(Firebird.SelectSQL("SELECT count(*) FROM NUTRITION WHERE rName = " & Functions.SaveField(FEditID.Text, 0))) > 0 Then
                    result = AuxiliaryFunction.ExecuteSQL("UPDATE NUTRITION SET RNAME = " & Functions.SaveField(TextBox4.Text, 0) & ", RENERGY = " & Functions.SaveField(CStr(FEnergyValue.Value), 1) & ", RPROTEIN = " & Functions.SaveField(CStr(FProteinValue.Value), 1) & ", RCARBOHYDRATE = " & Functions.SaveField(CStr(FCarbohydrateValue.Value), 1) & ", RFATS = " & Functions.SaveField(CStr(FFatValue.Value), 1) & ", RPIECEOF = " & Functions.SaveField(CStr(FPieceOfValue.Value), 1) & ", RSTATUS = 1 WHERE RNAME = " & Functions.SaveField(FEditID.Text, 0), False)
                Else
                    result = AuxiliaryFunction.ExecuteSQL("INSERT INTO NUTRITION (RNAME, RENERGY, RPROTEIN, RCARBOHYDRATE, RFATS, RPIECEOF, RSTATUS) VALUES (" & Functions.SaveField(TextBox4.Text, 0) & ", " & Functions.SaveField(CStr(FEnergyValue.Value), 1) & ", " & Functions.SaveField(CStr(FProteinValue.Value), 1) & ", " & Functions.SaveField(CStr(FCarbohydrateValue.Value), 1) & ", " & Functions.SaveField(CStr(FFatValue.Value), 1) & ", " & Functions.SaveField(CStr(FPieceOfValue.Value), 1) & ", 1)", False)
                End If
            Else
                ' Add mode always inserts and does no duplicate-name check here.
                result = AuxiliaryFunction.ExecuteSQL("INSERT INTO NUTRITION (RNAME, RENERGY, RPROTEIN, RCARBOHYDRATE, RFATS, RPIECEOF, RSTATUS) VALUES (" & Functions.SaveField(TextBox4.Text, 0) & ", " & Functions.SaveField(CStr(FEnergyValue.Value), 1) & ", " & Functions.SaveField(CStr(FProteinValue.Value), 1) & ", " & Functions.SaveField(CStr(FCarbohydrateValue.Value), 1) & ", " & Functions.SaveField(CStr(FFatValue.Value), 1) & ", " & Functions.SaveField(CStr(FPieceOfValue.Value), 1) & ", 1)", False)
            End If
            If result = "OK" Then
                ' FReturnID takes the saved name, which is the new name even after an UPDATE.
                FReturnID.Text = TextBox4.Text
                With FOkDialog
                    .FText.Text = Functions.Lng("GLO00029")
                    .Show()
                End With
                Me.Close()
            Else
                MsgBox(Functions.Lng("ERR00020") & "!", vbCritical + vbOKOnly, Functions.Lng("ERR00011"))
            End If
        Else
            ' With an empty name nothing is written and the form stays open.
            MsgBox(Functions.Lng("ERR00010") & " " & Functions.Lng("EDR00027") & "!" & vbNewLine & vbNewLine & Functions.Lng("ERR00039") & ".", vbCritical + vbOKOnly, Functions.Lng("ERR00010"))
        End If
    End Sub
End Class
