''' <summary>
''' Checks that each Load moves the grid's selection and scroll ten rows up, from 25 to 15 to 5 in
''' this case, stops at row 0, and leaves SelectedIndex at 25 when the screen is not found.
''' </summary>
Public Class MainClassTests
    <Fact>
    Public Sub LoadSelectsTheRowTenAboveAndScrollsToIt()
        Dim Screen As New ScadaHost.ScadaScreen(New String(39) {})
        Dim Script As New WinTr.MainClass
        Script.ScadaScreen = Screen
        Script.SelectedIndex = 25
        Script.Load()
        Script.Load()
        Dim Grid As Object = Screen.Name("Screen_1", "Web").Controls(0).Controls(0)
        Assert.Equal(1, Grid.SelectedRows.Count)
        Assert.Equal(5, Grid.SelectedRows(0).Index)
        Assert.Equal(5, Grid.FirstDisplayedScrollingRowIndex)
        ' From row 5, ten rows up would be -5, so the test expects the selection to stop at row 0.
        Script.Load()
        Assert.Equal(0, Grid.SelectedRows(0).Index)
        ' After the rename, the stub's Name lookup for Screen_1 returns Nothing, so Load finds no
        ' grid to change.
        Grid.FindForm().Name = "Screen_2"
        Script.SelectedIndex = 25
        Script.Load()
        Assert.Equal(25S, Script.SelectedIndex)
    End Sub
End Class
