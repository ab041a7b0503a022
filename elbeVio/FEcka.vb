''' <summary>
''' List of food additives (E-numbers) read from Data\ecka.txt beside the program: UTF-8 lines
''' "code[TAB]name[TAB]risk".
''' </summary>
Public Class FEcka

    Private Sub FEcka_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mItems() As String
        Dim mFields() As String
        Dim i As Integer

        If Me.Text = "_Seznam nebezpečných éček" Then
            Functions.LokalForm(Me)
        End If

        FGrid.Rows.Clear()
        If IO.File.Exists(App.Path & "\Data\ecka.txt") Then
            mItems = IO.File.ReadAllLines(App.Path & "\Data\ecka.txt", System.Text.Encoding.UTF8)
            For i = 0 To UBound(mItems)
                mFields = Split(mItems(i), vbTab)
                ' Lines without all three fields are skipped.
                If UBound(mFields) >= 2 Then FGrid.Rows.Add(mFields(0), mFields(1), mFields(2))
            Next
        End If
        Text_Filter.Text = ""
        GlobalProcedurs.SendGAnalytics("FEcka", "Load", "", "", "")
    End Sub

    ''' <summary>
    ''' Shows only the rows whose code or name contains the filter text, ignoring case.
    ''' </summary>
    Private Sub Text_Filter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Filter.TextChanged
        Dim mFilter As String = LCase(Trim(Text_Filter.Text))
        FGrid.CurrentCell = Nothing
        For Each mRow As DataGridViewRow In FGrid.Rows
            mRow.Visible = (InStr(LCase(mRow.Cells(0).Value & " " & mRow.Cells(1).Value), mFilter) > 0)
        Next
    End Sub
End Class
