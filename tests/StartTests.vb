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

    ''' <summary>Answers the next dialog of type T that opens, as the user would, from a timer
    ''' that ticks inside the dialog's own message loop.</summary>
    Friend Shared Sub Answer(Of T As Form)(reply As Action(Of T))
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(d) d.Visible)
                                  If dialog Is Nothing Then Return
                                  tick.Dispose()
                                  reply(dialog)
                              End Sub
        tick.Start()
    End Sub

    <Fact>
    Public Sub MainWindowIsCreatedWithItsLists()
        Dim f = MainWindow()
        Assert.True(f.Visible)
        Assert.Equal(5, f.olvCanali.Columns.Count)
    End Sub

End Class
