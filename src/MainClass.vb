Public Class MainClass
    Public ScadaScreen As Object
    ''' <summary>
    ''' Row index kept between calls; each Load moves it ten rows up.
    ''' </summary>
    Public SelectedIndex As Int16
    Public Sub Load()
        Try
            Dim DarsVersionGrid As DataGridView
            ' Find Screen 1
            Dim Screen1 As Object
            ' Late-bound lookup; a Nothing result ends Load with no grid changed.
            Screen1 = ScadaScreen.Name("Screen_1", "Web")
            If Screen1 Is Nothing Then Exit Sub
            Dim Page1 As Object
            For Each Page1 In Screen1.Controls
                If Page1.name = "" Then
                    Dim Ctrl As Object
                    For Each Ctrl In Page1.Controls
                        If Ctrl.name = "DataGridView_1" Then
                            DarsVersionGrid = Ctrl
                            ' GoTo leaves both loops at once; if no grid is found, the loops end
                            ' at Exit Sub and nothing changes.
                            GoTo exitFor1
                        End If
                    Next
                End If
            Next
            Exit Sub
exitFor1:
            'Update Selected Row
            If DarsVersionGrid.RowCount > 0 Then
                ' Example: 25 becomes 15, while 4 becomes -6 and is clamped to row 0.
                SelectedIndex = SelectedIndex - 10
                If SelectedIndex < 0 Then SelectedIndex = 0
                ' Clearing first leaves only the target row selected, then scrolling puts it at
                ' the top of the view.
                DarsVersionGrid.ClearSelection()
                DarsVersionGrid.Rows(SelectedIndex).Selected = True
                DarsVersionGrid.FirstDisplayedScrollingRowIndex = SelectedIndex
            End If
        Catch ex As Exception
            ' Any exception, including a failed late-bound member, is shown in a message box
            ' instead of propagating.
            MessageBox.Show(ex.ToString, "Down Script: " & ex.Message)
        End Try
    End Sub

End Class
