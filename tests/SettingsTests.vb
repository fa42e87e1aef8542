Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>Profiles and options (btConfigura -> frmSettaggi), kept in HKCU\DogSettings.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub ProfileIsAddedSavedMadeDefaultAndDeleted()
        StartTests.MainWindow()
        Dim root = Registry.CurrentUser.OpenSubKey("DogSettings", True)
        Dim oldDefault = root.GetValue("Default")
        Dim f As New frmSettaggi()
        f.Show()
        ' The profile strip's three buttons fit in the panel that holds it.
        Assert.InRange(f.btDefault.Owner.Top + f.btDefault.Bounds.Bottom, 0, f.btDefault.Owner.Parent.ClientSize.Height)
        Dim before = f.lstProfili.Items.Count
        f.btAddProfilo.PerformClick()
        Assert.Equal(before + 1, f.lstProfili.Items.Count)
        f.lstProfili.SelectedIndex = (From i As ListViewItem In f.lstProfili.Items Where i.Text.Equals(msg016, StringComparison.OrdinalIgnoreCase) Select i.Index).Single()

        f.txtProfilo.Text = "ricevitore"
        f.txtIndirizzo.Text = "127.0.0.1"
        f.cbSettings.SelectedIndex = 1
        f.txtDir1.Text = "/mia/"
        f.btSalva.PerformClick()
        Dim saved = root.OpenSubKey("ricevitore")
        Assert.Equal("127.0.0.1", saved.GetValue("Indirizzo"))
        Assert.Equal("1", saved.GetValue("CodSettings").ToString())
        Assert.Equal("/usr/local/share/config/zapit/", saved.GetValue("Dir2"))
        Assert.Null(root.OpenSubKey(msg016))

        ' Selecting the profile after one of another system shows its own folder, not the default
        ' of its system.
        f.lstProfili.SelectedIndex = (From i As ListViewItem In f.lstProfili.Items Where i.Text <> "ricevitore" Select i.Index).First()
        f.lstProfili.SelectedIndex = (From i As ListViewItem In f.lstProfili.Items Where i.Text = "ricevitore" Select i.Index).Single()
        Assert.Equal("/mia/", f.txtDir1.Text)
        f.btDefault.PerformClick()
        Assert.Equal("ricevitore", root.GetValue("Default"))
        ' The registry gives key names back in another case than they were written.
        root.SetValue("Default", "Ricevitore")
        f.lstProfili.SelectedIndex = (From i As ListViewItem In f.lstProfili.Items Where i.Text = "ricevitore" Select i.Index).Single()
        f.btDelProfilo.PerformClick()
        Assert.Null(root.OpenSubKey("ricevitore"))
        Assert.Equal("", root.GetValue("Default"))
        root.SetValue("Default", oldDefault)
        f.Dispose()
    End Sub

End Class
