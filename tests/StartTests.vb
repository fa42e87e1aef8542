Imports System.Windows.Forms

' The program keeps its state in modules and in the registry, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    Private Shared s_main As DogSettings

    ''' <summary>The main window, shown once for all tests the way Main does, with the splash that
    ''' its Load writes to: Load fills module tables that a second Load would fill twice.</summary>
    Friend Shared Function MainWindow() As DogSettings
        If s_main Is Nothing Then
            My.MyProject.Application.SplashScreen = New SplashScreen1()
            s_main = My.MyProject.Forms.DogSettings
            s_main.Show()
        End If
        Return s_main
    End Function

    <Fact>
    Public Sub MainWindowIsCreatedWithItsLists()
        Dim f = MainWindow()
        Assert.True(f.Visible)
        Assert.Equal(5, f.olvCanali.Columns.Count)
    End Sub

End Class
