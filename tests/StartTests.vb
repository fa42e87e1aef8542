Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports Microsoft.Win32

' The program keeps its state in modules and in the registry, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    Private Shared s_main As DogSettings

    ''' <summary>Under the test runner the program's folder is the runner's, so the language is
    ''' named by the path of the Italian.lng that the build copies beside the tests.</summary>
    Private Shared ReadOnly Italiano As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Italian")

    ''' <summary>The main window, shown once for all tests the way Main does, with the splash that
    ''' its Load writes to: Load fills module tables that a second Load would fill twice.</summary>
    Friend Shared Function MainWindow() As DogSettings
        If s_main Is Nothing Then
            My.MyProject.Application.SplashScreen = New SplashScreen1()
            s_main = My.MyProject.Forms.DogSettings
            s_main.Show()
            ' Disposed before the test domain unloads: finalizers of its controls, run during the
            ' unload, hang it. The two search strips that Load hosts in the status bar go apart.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                                 s_main.ToolStrip5.Dispose()
                                                                 s_main.ToolStrip6.Dispose()
                                                                 s_main.Dispose()
                                                             End Sub
        End If
        Return s_main
    End Function

    ''' <summary>Answers the next dialog of type T that opens, as the user would, from a timer
    ''' that ticks inside the dialog's own message loop. Disposing the timer stops the wait.</summary>
    Friend Shared Function Answer(Of T As Form)(reply As Action(Of T)) As Timer
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(d) d.Visible)
                                  If dialog Is Nothing Then Return
                                  tick.Dispose()
                                  reply(dialog)
                              End Sub
        tick.Start()
        Return tick
    End Function

    <Fact>
    Public Sub MainWindowIsCreatedWithItsLists()
        Dim f = MainWindow()
        Assert.True(f.Visible)
        Assert.Equal(5, f.olvCanali.Columns.Count)
    End Sub

    ''' <summary>On a machine where the program never ran (as under .ci/run) Load writes these.</summary>
    <Fact>
    Public Sub StartLeavesTheDefaultsAndTheDefaultProfile()
        MainWindow()
        Dim root = Registry.CurrentUser.OpenSubKey("DogSettings")
        Assert.Equal("Italian", root.GetValue("Lingua"))
        Assert.NotNull(root.OpenSubKey(root.GetValue("Default")).GetValue("CodSettings"))
    End Sub

    <Fact>
    Public Sub CercaTraduzioneReadsTheLanguageFileNextToTheProgram()
        Assert.Equal("Apri", CercaTraduzione("Apri", Italiano))
        Assert.Equal("Nessuna-" & Italiano, CercaTraduzione("Nessuna", Italiano))
        Assert.Equal("", CercaTraduzione("Apri", Italiano & "-manca"))
    End Sub

    <Fact>
    Public Sub ItalianLngHoldsEveryKeyTheCodeAsksFor()
        Dim src = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src")
        Dim code = String.Join(vbLf, Directory.GetFiles(src, "*.vb").Select(AddressOf File.ReadAllText))
        Dim calls = Regex.Matches(code, "CercaTraduzione\(""([^""]+)""").Cast(Of Match)().ToList()
        ' Each call names its key; the one other match is the function itself.
        Assert.Equal(Regex.Matches(code, "CercaTraduzione\(").Count - 1, calls.Count)
        Dim missing = From m In calls Let k = m.Groups(1).Value, t = CercaTraduzione(k, Italiano)
                      Where t = "" OrElse t = k & "-" & Italiano Select k
        Assert.Empty(missing.Distinct())
    End Sub

End Class
