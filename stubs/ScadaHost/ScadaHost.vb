' Stand-in for the SCADA runtime: shows screen Screen_1 and runs the script's Load.
Public Class ScadaScreen
    Public Screen1 As New Form
    Public Sub New(Rows As String())
        Screen1.Name = "Screen_1"
        Dim Page1 As New Panel
        Page1.Dock = DockStyle.Fill
        Dim Grid As New DataGridView
        Grid.Name = "DataGridView_1"
        Grid.Dock = DockStyle.Fill
        Grid.ColumnCount = 1
        For Each Row As String In Rows
            Grid.Rows.Add(Row)
        Next
        Page1.Controls.Add(Grid)
        Screen1.Controls.Add(Page1)
    End Sub
    Public Function Name(ScreenName As String, ScreenType As String) As Object
        If Screen1.Name = ScreenName Then Return Screen1
        Return Nothing
    End Function
    Shared Sub Main(Args As String())
        Dim Screen As New ScadaScreen(Args.Skip(1).ToArray())
        Dim Script As New WinTr.MainClass
        Script.ScadaScreen = Screen
        Script.SelectedIndex = Args(0)
        AddHandler Screen.Screen1.Shown, Sub() Script.Load()
        Application.Run(Screen.Screen1)
    End Sub
End Class
