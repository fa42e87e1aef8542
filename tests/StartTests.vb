Imports System.Windows.Forms

' The program keeps its state in modules and in the registry, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub MainWindowIsCreatedWithItsLists()
        Using f As New DogSettings()
            Assert.Equal(5, f.olvCanali.Columns.Count)
            Assert.NotNull(f.olvBouquet)
        End Using
    End Sub

End Class
