' Edits connection profiles kept as subkeys of the current user's DogSettings registry key, plus
' the Lingua and Default values on that key itself. Loading fills the language combo from the .lng
' files beside the executable, binds the system combo to tbTipoSistema and lists one row per
' subkey. Picking a row copies that subkey's values into the boxes. Saving deletes the subkey and
' recreates it under the name in txtProfilo, so a changed name renames the profile. Add, delete
' and set-default each end by rebuilding the list through CaricaListView, whose image getter marks
' the row named by Default.
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Globalization.CultureInfo
Imports BorderContainer.BorderDetailClass
Imports BrightIdeasSoftware
Imports Ionic.Zip
Imports Microsoft.Win32

Public Class frmSettaggi
    ''' <summary>
    ''' Opened writable with the form and shared by every handler; btDelProfilo_Click alone opens
    ''' its own handle to the same key.
    ''' </summary>
    Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("DogSettings", True)
    ''' <summary>
    ''' Incremented on add, decremented on delete and overwritten with the combo index on save.
    ''' </summary>
    Dim s_Settings As Integer = 0

    Private Sub frmSettaggi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim di As New IO.DirectoryInfo(Application.StartupPath)
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.lng", IO.SearchOption.TopDirectoryOnly)
        Dim fi As IO.FileInfo

        For Each fi In aryFi
            ' Drops the four characters of the .lng extension, so English.lng is listed as
            ' English.
            cbLingua.Items.Add(Microsoft.VisualBasic.Left(fi.Name, fi.Name.Length - 4))
        Next
        ' Needs at least one .lng file in the startup folder, because index 0 must exist.
        cbLingua.SelectedIndex = 0

        ' Detached while binding, so that setting DataSource, which selects the first item, does
        ' not overwrite the folder boxes with that system's defaults.
        RemoveHandler cbSettings.SelectedIndexChanged, AddressOf cbSettings_SelectedIndexChanged
        cbSettings.ValueMember = "CodSistema"
        cbSettings.DisplayMember = "DesSistema"
        cbSettings.DataSource = tbTipoSistema
        AddHandler cbSettings.SelectedIndexChanged, AddressOf cbSettings_SelectedIndexChanged

        CaricaListView()
    End Sub


    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        Dim ProfiloCorrente As String
        Dim SubKey As RegistryKey

        ' Read before the loop, so the rename check compares against the default as it stood when
        ' Save was pressed.
        ProfiloCorrente = regKey.GetValue("Default")
        regKey.SetValue("Lingua", cbLingua.SelectedItem)
        s_Lingua = cbLingua.SelectedItem
        ' Every selected row is rewritten from the same boxes, so the values shown end up in the
        ' profile named by txtProfilo.
        For Each row In lstProfili.SelectedObjects
            If txtProfilo.Text = "" Then
                MsgBox(msg001)
                Exit Sub
            End If
            ' Folder paths must start with a slash, so etc/enigma2/ becomes /etc/enigma2/, and an
            ' empty box becomes a lone slash.
            If Microsoft.VisualBasic.Mid(txtDir1.Text, 1, 1) <> "/" Then
                txtDir1.Text = "/" & txtDir1.Text
            End If
            If Microsoft.VisualBasic.Mid(txtDir2.Text, 1, 1) <> "/" Then
                txtDir2.Text = "/" & txtDir2.Text
            End If

            ' This keeps "Default" naming an existing key after a rename. Key names compare
            ' without case, as the registry compares them.
            If String.Equals(ProfiloCorrente, row.des, StringComparison.OrdinalIgnoreCase) Then
                regKey.SetValue("Default", txtProfilo.Text)
            End If

            ' Deleting before creating lets a changed name work as a rename. With the name
            ' unchanged, the key is just recreated with the new values.
            regKey.DeleteSubKeyTree(row.des)

            SubKey = regKey.CreateSubKey(txtProfilo.Text)

            SubKey.SetValue("User", txtUser.Text)

            SubKey.SetValue("Password", txtPassword.Text)
            SubKey.SetValue("Indirizzo", txtIndirizzo.Text)
            SubKey.SetValue("FTPPassivo", chkPassive.Checked)
            SubKey.SetValue("PortaFTP", txtPortaFTP.Text)
            SubKey.SetValue("PortaTelnet", txtPortaTELNET.Text)
            SubKey.SetValue("Dir1", txtDir1.Text)
            SubKey.SetValue("Dir2", txtDir2.Text)
            ' The Settings label is the same whatever system is chosen. CodSettings holds the
            ' combo index that the list selection handler reads back.
            SubKey.SetValue("Settings", "Enigma2 v.4")
            SubKey.SetValue("CodSettings", cbSettings.SelectedIndex)
            s_Settings = cbSettings.SelectedIndex
        Next
        CaricaListView()
    End Sub
    Public Sub CaricaListView()
        ' Rebuilds the rows from the current subkey names. pos is constant, and des is the profile
        ' name that every handler uses as the subkey to open.
        lstProfili.SetObjects((From tb1 In regKey.GetSubKeyNames Select New With {
               Key .pos = 1,
               Key .des = tb1
           }).ToList)


        Me.OlvColumn1.ImageGetter = AddressOf Me.DelegateColonna1_lst
        lstProfili.SelectedIndex = 0
    End Sub


    Private Sub btAddProfilo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAddProfilo.Click
        ' A new profile always takes the name in msg016, so a second add is refused until Save has
        ' given the first one another name.
        If regKey.GetSubKeyNames.Contains(msg016) Then
            With frmMessaggio
                .Testo = msg017
                .Tipo = "Display"
                .Icona = 5
                .ShowDialog()
            End With
        Else
            ' Seeds the profile with the folders that cbSettings_SelectedIndexChanged sets for
            ' index 0, which is the CodSettings written here.
            Dim key As Microsoft.Win32.RegistryKey = regKey.CreateSubKey(msg016)
            key.SetValue("User", "root")
            key.SetValue("Password", "dreambox")
            key.SetValue("Indirizzo", "192.168.1.26")
            key.SetValue("PortaTelnet", "23")
            key.SetValue("PortaFTP", "21")
            key.SetValue("FTPPassivo", "false")
            key.SetValue("Dir1", "/etc/tuxbox/")
            key.SetValue("Dir2", "/etc/enigma2/")
            key.SetValue("Settings", "Enigma2 v.4")
            key.SetValue("CodSettings", "0")
            lstProfili.Refresh()

            s_Settings += 1
            CaricaListView()
        End If


    End Sub

    Private Sub btDelProfilo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelProfilo.Click
        Dim key As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("DogSettings", True)
        Dim PathTeschio As Object
        Dim lingua As Object
        ' Refuses when only one profile remains.
        If key.SubKeyCount = 1 Then
            With frmMessaggio
                .Testo = msg015
                .Tipo = "Display"
                .Icona = 5
                .ShowDialog()
            End With
            Exit Sub
        End If

        PathTeschio = key.GetValue("Default")
        lingua = key.GetValue("Lingua")
        For Each row In lstProfili.SelectedObjects
            ' Clears Default when its profile is removed, so the marker does not name a deleted
            ' key.
            If String.Equals(row.des, key.GetValue("Default"), StringComparison.OrdinalIgnoreCase) Then
                key.SetValue("Default", "")
            End If
            key.DeleteSubKeyTree(row.des)
        Next
        ' Blanks the boxes so nothing of the deleted profile stays on screen while the list
        ' reloads.
        txtProfilo.Text = ""
        txtUser.Text = ""
        txtPassword.Text = ""
        txtIndirizzo.Text = ""
        txtPortaFTP.Text = ""
        txtPortaTELNET.Text = ""
        chkPassive.Checked = False
        txtDir1.Text = ""
        txtDir2.Text = ""
        lstProfili.Refresh()

        s_Settings -= 1
        CaricaListView()
    End Sub

    Private Sub btDefault_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDefault.Click
        For Each row In lstProfili.SelectedObjects
            ' With several rows selected, the last one becomes the default.
            regKey.SetValue("Default", row.des)
        Next
        lstProfili.Refresh()
        CaricaListView()
    End Sub

    Private Sub cbSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSettings.SelectedIndexChanged
        ' Indexes 0 to 3 each map to a fixed pair of folders. Index 3 uses one folder and leaves
        ' Dir2 empty, and any other index leaves the boxes as they are.
        If cbSettings.SelectedIndex = 0 Then
            txtDir1.Text = "/etc/tuxbox/"
            txtDir2.Text = "/etc/enigma2/"
        End If
        If cbSettings.SelectedIndex = 1 Then
            txtDir1.Text = "/usr/local/share/config/"
            txtDir2.Text = "/usr/local/share/config/zapit/"
        End If

        If cbSettings.SelectedIndex = 2 Then
            txtDir1.Text = "/var/tuxbox/config/"
            txtDir2.Text = "/var/tuxbox/config/zapit/"
        End If

        If cbSettings.SelectedIndex = 3 Then
            txtDir1.Text = "/DISK2/"
            txtDir2.Text = ""
        End If
    End Sub

    Private Sub btTestConnessione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btTestConnessione.Click
        Dim pnp As New PingTest
        ' Pings first; only a host that answers gets an FTP login attempt.
        If pnp.HostAvailable(txtIndirizzo.Text).IsAvailable = False Then
            frmMessaggio.Testo = msg046
            frmMessaggio.Icona = 5
        Else
            Dim ftpcheck As New ftp
            Dim risult As Boolean
            ' An FTP port that is empty or not numeric fails like a connection that fails.
            If IsNumeric(txtPortaFTP.Text) AndAlso ftpcheck.OpenFTP(txtIndirizzo.Text, txtUser.Text, txtPassword.Text, CInt(txtPortaFTP.Text)) Then
                ' Indexes 0, 1 and 2 check Dir2, and index 3 checks Dir1, the one folder it sets.
                ' Any other index leaves risult False, which is reported like a failed check.
                If cbSettings.SelectedIndex = 0 Then
                    risult = ftpcheck.isSystemOK(txtDir2.Text)
                End If
                If (cbSettings.SelectedIndex = 1 Or cbSettings.SelectedIndex = 2) Then
                    risult = ftpcheck.isSystemOK(txtDir2.Text)
                End If
                If cbSettings.SelectedIndex = 3 Then
                    risult = ftpcheck.isSystemOK(txtDir1.Text)
                End If
                If risult = False Then
                    frmMessaggio.Testo = msg049
                    frmMessaggio.Icona = 0
                Else
                    frmMessaggio.Testo = msg047
                    frmMessaggio.Icona = 1
                End If
            Else
                frmMessaggio.Testo = msg051
                frmMessaggio.Icona = 0
            End If
            ' Called whether or not the login succeeded.
            ftpcheck.CloseFTP()
        End If
        ' Each branch above has set the text and icon, so the dialog shows the ping failure, the
        ' login failure or the result of the folder check.
        frmMessaggio.Tipo = "Display"
        frmMessaggio.ShowDialog()
    End Sub



    Private Sub lstProfili_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProfili.SelectedIndexChanged
        Dim SubKey As Microsoft.Win32.RegistryKey
        Dim ProfiloAttivato As Object
        ProfiloAttivato = regKey.GetValue("Default")
        ' The language is global rather than per profile, and it is reloaded on every selection
        ' change.
        cbLingua.SelectedItem = regKey.GetValue("Lingua")
        s_Lingua = regKey.GetValue("Lingua")

        For Each row In lstProfili.SelectedObjects
            SubKey = regKey.OpenSubKey(row.des)

            txtProfilo.Text = row.des
            txtUser.Text = SubKey.GetValue("User").ToString
            txtPassword.Text = SubKey.GetValue("Password").ToString
            txtIndirizzo.Text = SubKey.GetValue("Indirizzo").ToString
            txtPortaFTP.Text = SubKey.GetValue("PortaFTP").ToString
            txtPortaTELNET.Text = SubKey.GetValue("PortaTelnet").ToString
            ' Relies on the stored text converting to Boolean, as True or false do.
            chkPassive.Checked = SubKey.GetValue("FTPPassivo")
            txtDir1.Text = SubKey.GetValue("Dir1").ToString
            txtDir2.Text = SubKey.GetValue("Dir2").ToString
            ' The handler is detached so that the profile's folders are not replaced by the
            ' system's defaults.
            RemoveHandler cbSettings.SelectedIndexChanged, AddressOf cbSettings_SelectedIndexChanged
            ' Reads the stored index back into the combo, so the system shown matches what Save
            ' wrote.
            cbSettings.SelectedIndex = SubKey.GetValue("CodSettings")
            AddHandler cbSettings.SelectedIndexChanged, AddressOf cbSettings_SelectedIndexChanged
        Next
    End Sub


    ''' <summary>
    ''' Returns image index 0 for the default profile and 1 for all others, comparing names without
    ''' case.
    ''' </summary>
    Private Function DelegateColonna1_lst(ByVal rowObject As Object) As Object
        Dim row As Object = rowObject
        If String.Equals(row.des, regKey.GetValue("Default").ToString, StringComparison.OrdinalIgnoreCase) Then
            Return 0
        Else
            Return 1
        End If
    End Function

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'finestra senza pulsanti
        Me.ControlBox = False

        ' Runs at construction with whatever language s_Lingua holds at that moment.
        ImpostaLingua()

    End Sub

    Public Sub ImpostaLingua()
        ' With no language set, the controls keep their designer texts.
        If s_Lingua = "" Then
            Exit Sub
        End If
        chkPassive.Text = CercaTraduzione("Passivo", s_Lingua)
        Label1.Text = CercaTraduzione("User", s_Lingua)
        Label2.Text = CercaTraduzione("Password", s_Lingua)
        Label3.Text = CercaTraduzione("Indirizzo", s_Lingua)
        Label4.Text = CercaTraduzione("PortaFTP", s_Lingua)
        Label5.Text = CercaTraduzione("PortaTelnet", s_Lingua)
        Label6.Text = CercaTraduzione("Profilo", s_Lingua)
        Label8.Text = CercaTraduzione("Lingua", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        btTestConnessione.Text = CercaTraduzione("TestConnessione", s_Lingua)
        btAddProfilo.Text = CercaTraduzione("AggiungiProfilo", s_Lingua)
        btDelProfilo.Text = CercaTraduzione("EliminaProfilo", s_Lingua)
        btDefault.Text = CercaTraduzione("DefaultProfilo", s_Lingua)
        lblHeader.Text = CercaTraduzione("Configurazione", s_Lingua)
    End Sub

End Class
