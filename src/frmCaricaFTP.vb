Imports System.IO
Imports Microsoft.Win32

Public Class frmCaricaFTP
    ''' <summary>
    ''' The writable DogSettings key under HKCU holds one subkey per decoder profile, plus a
    ''' "Default" value that names the profile to preselect.
    ''' </summary>
    Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey("DogSettings", True)
    ''' <summary>
    ''' This is the currently open profile subkey. Every btSalva_Click read comes from it:
    ''' CodSettings, Indirizzo, User, Password, PortaFTP, Dir1 and Dir2. It is closed before being
    ''' replaced, so only one profile handle stays open at a time.
    ''' </summary>
    Dim prof As RegistryKey

    Private Sub frmCaricaFTP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Profile names are the subkey names. Binding them as DataSource can raise
        ' SelectedIndexChanged, which opens prof before the default is chosen.
        Dim Profili() As String = regKey.GetSubKeyNames
        Me.cbProfilo.DataSource = Profili
        ' Mono's registry gives the subkey names in lower case, so the default profile is found
        ' ignoring case.
        Me.cbProfilo.SelectedItem = Array.Find(Profili, Function(p) String.Compare(p, regKey.GetValue("Default").ToString, True) = 0)
        ' With no profiles there is nothing for btSalva_Click to read, so loading is disabled. If
        ' the default name matches no profile, Array.Find yields Nothing for SelectedItem.
        If Profili.Length = 0 Then
            btSalva.Enabled = False
        Else
            ' The binding and the SelectedItem assignment may already have opened a subkey through
            ' SelectedIndexChanged, so the earlier handle is closed before the default profile is
            ' reopened.
            If prof IsNot Nothing Then prof.Close()
            prof = regKey.OpenSubKey(Me.cbProfilo.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Keeps prof in step with the combo box, so the load button always uses the profile now shown.
    ''' </summary>
    Private Sub cbProfilo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProfilo.SelectedIndexChanged
        If prof IsNot Nothing Then prof.Close()
        prof = regKey.OpenSubKey(Me.cbProfilo.SelectedItem)
    End Sub

    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click
        ' The shared c_settings records the system type of the chosen profile for the rest of the
        ' program.
        c_settings = prof.GetValue("CodSettings")
        Me.Cursor = Cursors.WaitCursor
        'IMPOSTO SETTING SCELTO DALL'UTENTE
        If Tag <> "NORESET" Then
            DogSettings.lblInfoSettings.Text = tbTipoSistema(prof.GetValue("CodSettings")).DesSistema
            s_Setting_Corrente = prof.GetValue("CodSettings")
            ' For settings code 3 the favourite-marker command and the radio-select button are
            ' hidden; every other code shows them again.
            If s_Setting_Corrente = 3 Then
                DogSettings.InserisciMarkerPreferiti.Visible = False
                DogSettings.btSelectRadio.Visible = False
            Else
                DogSettings.InserisciMarkerPreferiti.Visible = True
                DogSettings.btSelectRadio.Visible = True
            End If
        End If

        txtMessaggio.Clear()


        'PULISCO LE EVENTUALI TRACCE PRECEDENTI
        If Directory.Exists(ftpTemp) Then
            Dim di As New IO.DirectoryInfo(ftpTemp)
            For Each fi2 As System.IO.FileInfo In di.GetFiles()
                fi2.Delete() : Next
        Else
            Directory.CreateDirectory(ftpTemp)
        End If

        'VERIFICO LA COMUNICAZIONE VERSO IL DECODER
        Dim oPing As PingTest = New PingTest()
        ' A failed ping stops before any FTP attempt and restores the cursor and both buttons, so
        ' the user can pick another profile and retry.
        If Not oPing.HostAvailable(prof.GetValue("Indirizzo").ToString).IsAvailable Then
            DisplayInfo("decoder not available")
            Me.Cursor = Cursors.Default
            btSalva.Enabled = True
            btChiudi.Enabled = True
            Exit Sub
        End If
        Dim cFTP As New ftp
        ' The FTP port is passed as the raw registry value, while the address, user and password
        ' are converted to strings. A failed open shows the ftp class's Errore text in the log.
        If Not cFTP.OpenFTP(prof.GetValue("Indirizzo").ToString, prof.GetValue("User").ToString, prof.GetValue("Password").ToString, prof.GetValue("PortaFTP")) Then
            DisplayInfo(cFTP.Errore)
            cFTP.CloseFTP()
            Exit Sub
        Else
            DisplayInfo("open connection ok" & vbCrLf)
        End If

        'LEGGO SATELLITI
        If prof.GetValue("CodSettings") = SettingType.Enigma2 Then

            ' For Enigma2 the system check runs against Dir2, the folder holding lamedb and the
            ' bouquet files. If it fails, msg049 is shown and loading stops.
            If Not cFTP.isSystemOK(prof.GetValue("Dir2").ToString) Then
                frmMessaggio.Testo = msg049
                frmMessaggio.Icona = 0
                frmMessaggio.Tipo = "Display"
                frmMessaggio.ShowDialog()
                cFTP.CloseFTP()
                Exit Sub
            End If

            ' satellites.xml comes from Dir1 and everything else from Dir2. Each required file
            ' that fails to download closes the connection and ends the load.
            If cFTP.ReadFTP(prof.GetValue("Dir1").ToString & "/satellites.xml", ftpTemp & "\satellites.xml") Then
                DisplayInfo("satellites.xml")
            Else
                DisplayInfo(cFTP.Errore & " satellites.xml")
                cFTP.CloseFTP()
                Exit Sub
            End If
            'LEGGO LAMEDB
            If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/lamedb", ftpTemp & "\lamedb") Then
                DisplayInfo("lamedb")
            Else
                DisplayInfo(cFTP.Errore & " lamedb")
                cFTP.CloseFTP()
                Exit Sub
            End If

            'LEGGO BOUQUET TV
            If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/bouquets.tv", ftpTemp & "\bouquets.tv") Then
                DisplayInfo("bouquets.tv")
            Else
                DisplayInfo(cFTP.Errore & " - bouquets.tv")
                cFTP.CloseFTP()
                Exit Sub
            End If
            Dim length As Integer
            Dim start As Integer
            Dim strLine As String
            Dim linee As String()
            ' The downloaded index is read back from disk to find the user bouquets it references,
            ' and each is fetched into the same folder.
            linee = IO.File.ReadAllLines(IO.Path.Combine(ftpTemp, "bouquets.tv"))
            For Each strLine In linee
                If strLine.StartsWith("#SERVICE") = True Then
                    start = strLine.IndexOf("userbouquet")
                    length = strLine.LastIndexOf(".tv")
                    If (length <> -1) And (start <> -1) Then
                        ' The name runs from the first "userbouquet" up to the last ".tv"; the +3
                        ' keeps the extension. Example: with start 40 and ".tv" at 62, 25
                        ' characters are taken, ending in "tv", giving a name such as
                        ' userbouquet.favourites.tv. A failed user bouquet is only logged; it does
                        ' not abort.
                        Dim nomeFile As String = strLine.Substring(start, (length - start) + 3)
                        If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/" & nomeFile, ftpTemp & "\" & nomeFile) Then
                            DisplayInfo(nomeFile)
                        Else
                            DisplayInfo(cFTP.Errore & " " & nomeFile)
                        End If
                    End If
                End If
            Next
            'LEGGO BOUQUET RADIO
            If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/bouquets.radio", ftpTemp & "\bouquets.radio") Then
                DisplayInfo("bouquets.radio")
            Else
                DisplayInfo(cFTP.Errore & " bouquets.radio")
                cFTP.CloseFTP()
                Exit Sub
            End If
            Dim linee2 As String()
            linee2 = IO.File.ReadAllLines(IO.Path.Combine(ftpTemp, "bouquets.radio"))
            For Each strLine In linee2
                If strLine.StartsWith("#SERVICE") = True Then
                    start = strLine.IndexOf("userbouquet")
                    ' The radio index is handled like the TV one, but with ".radio".
                    length = strLine.LastIndexOf(".radio")
                    If (length <> -1) And (start <> -1) Then
                        ' The +6 keeps ".radio". With start 40 and ".radio" at 62, 28 characters
                        ' are taken.
                        Dim nomeFile As String = strLine.Substring(start, (length - start) + 6)
                        If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/" & nomeFile, ftpTemp & "\" & nomeFile) Then
                            DisplayInfo(nomeFile)
                        Else
                            DisplayInfo(cFTP.Errore & " " & nomeFile)
                        End If
                    End If
                End If
            Next
            ' The button is disabled while parsing. DoEvents pumps messages during each step and
            ' could otherwise let a second click start a load again.
            btSalva.Visible = True
            btSalva.Enabled = False
            cFTP.CloseFTP()

            'CONTROLLO LA PRESENZA DI TUTTI I FILE POI LI ELABORO
            wpath = ftpTemp & "\"

            Try
                ' The maximum of 4 matches the four Increment calls. The bar advances even when a
                ' file is absent and its reader is skipped.
                ProgressBar1.Maximum = 4

                If IO.File.Exists(wpath & "satellites.xml") Then
                    Module_Enigma2.ReadSatelite(wpath)

                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadSatellite"
                ' Pausing and pumping messages after each step lets the label and progress bar
                ' repaint between readers, since everything runs on the UI thread.
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

                If IO.File.Exists(wpath & "lamedb") Then
                    Module_Enigma2.ReadLameDB(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadLameDB"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()
                'Leggo la blacklist se esiste
                If IO.File.Exists(wpath & "blacklist") Then
                    Module_Enigma2.ReadBlacklist(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadBlacklist"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()


                If IO.File.Exists(wpath & "bouquets.tv") Then
                    Module_Enigma2.ReadBouquets(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadBouquets"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()
            Catch
                frmMessaggio.Testo = msg021 & " " & Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
                ' alone leaves them disabled.
                Close()
                Dispose()
                Exit Sub
            End Try

        End If

        'LEGGO PROFILO NEUTRINO
        If prof.GetValue("CodSettings") = SettingType.Neutrino Or prof.GetValue("CodSettings") = SettingType.NeutrinoAz Then
            If Not cFTP.isSystemOK(prof.GetValue("Dir2").ToString) Then
                frmMessaggio.Testo = msg049
                frmMessaggio.Icona = 0
                frmMessaggio.Tipo = "Display"
                frmMessaggio.ShowDialog()
                cFTP.CloseFTP()
                Exit Sub
            End If
            'LEGGO SATELLITI
            If cFTP.ReadFTP(prof.GetValue("Dir1").ToString & "/satellites.xml", ftpTemp & "\satellites.xml") Then
                DisplayInfo("satellites.xml")
            End If

            'LEGGO SERVICES
            If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/services.xml", ftpTemp & "\services.xml") Then
                DisplayInfo("services.xml")
            Else
                DisplayInfo(cFTP.Errore & " services.xml")
                cFTP.CloseFTP()
                Exit Sub
            End If

            'LEGGO BOUQUET
            If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/bouquets.xml", ftpTemp & "\bouquets.xml") Then
                DisplayInfo("bouquets.xml")
            Else
                DisplayInfo(cFTP.Errore & " - bouquets.xml")
                cFTP.CloseFTP()
                Exit Sub
            End If
            'LEGGO UBOUQUET SE ESISTE
            If cFTP.ReadFTP(prof.GetValue("Dir2").ToString & "/ubouquets.xml", ftpTemp & "\ubouquets.xml") Then
                DisplayInfo("ubouquets.xml")
            End If
            btSalva.Visible = True
            btSalva.Enabled = False
            cFTP.CloseFTP()

            'CONTROLLO LA PRESENZA DI TUTTI I FILE POI LI ELABORO
            wpath = ftpTemp & "\"

            Try
                ' Three steps are parsed here: satellites.xml through the Enigma2 reader, then
                ' services.xml and ubouquets.xml through the Neutrino readers.
                ProgressBar1.Maximum = 3

                If IO.File.Exists(wpath & "satellites.xml") Then
                    Module_Enigma2.ReadSatelite(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadSatelite"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

                If IO.File.Exists(wpath & "services.xml") Then
                    Module_Neutrino.ReadServices(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadServices"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

                If IO.File.Exists(wpath & "ubouquets.xml") Then
                    Module_Neutrino.ReadUBouquets(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadUBouquets"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

            Catch
                frmMessaggio.Testo = msg021 & " " & Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                Close()
                Dispose()
                Exit Sub
            End Try

        End If

        'LETTURA PROFILO AZBOX CABU MINI CABU E SIMILARI
        If prof.GetValue("CodSettings") = SettingType.AzBox Then

            'CONTROLLO IL SISTEMA SUL DECODER
            If Not cFTP.isSystemOK(prof.GetValue("Dir1").ToString) Then
                frmMessaggio.Testo = msg049
                frmMessaggio.Icona = 0
                frmMessaggio.Tipo = "Display"
                frmMessaggio.ShowDialog()
                cFTP.CloseFTP()
                Exit Sub
            End If

            'LEGGO FILE ALL_CHANNEL.DAT
            If cFTP.ReadFTP(prof.GetValue("Dir1").ToString & "/all_channel.dat", ftpTemp & "\all_channel.dat") Then
                DisplayInfo("all_channel.dat")
            Else
                DisplayInfo(cFTP.Errore & " all_channel.dat")
                cFTP.CloseFTP()
                Exit Sub
            End If

            'LEGGO ANTENNA_LIST.DAT
            If cFTP.ReadFTP(prof.GetValue("Dir1").ToString & "/antenna_list.dat", ftpTemp & "\antenna_list.dat") Then
                DisplayInfo("antenna_list.dat")
            Else
                DisplayInfo(cFTP.Errore & " antenna_list.dat")
                cFTP.CloseFTP()
                Exit Sub
            End If


            'LEGGO DVBS.dat
            If cFTP.ReadFTP(prof.GetValue("Dir1").ToString & "/DVBS.dat", ftpTemp & "\DVBS.dat") Then
                DisplayInfo("DVBS.dat")
            Else
                DisplayInfo(cFTP.Errore & " - DVBS.dat")
                cFTP.CloseFTP()
                Exit Sub
            End If
            If cFTP.ReadFTP(prof.GetValue("Dir1").ToString & "/DVBTa.dat", ftpTemp & "\DVBTa.dat") Then
                DisplayInfo("DVBTa.dat")
            End If
            btSalva.Visible = True
            btSalva.Enabled = False
            cFTP.CloseFTP()

            'CONTROLLO LA PRESENZA DI TUTTI I FILE POI LI ELABORO
            wpath = ftpTemp & "\"
            Try
                ProgressBar1.Maximum = 4

                ' The channel list is parsed last, after the antenna, DVBS and DVBTa readers. The
                ' four Increment calls match the maximum of 4.
                If IO.File.Exists(wpath & "antenna_list.dat") Then
                    Module_AzBox.ReadANTENNA_LIST(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadANTENNA_LIST"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

                If IO.File.Exists(wpath & "DVBS.dat") Then
                    Module_AzBox.ReadDVBS(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadDVBS"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()




                If IO.File.Exists(wpath & "DVBTa.dat") Then
                    Module_AzBox.ReadDVBTa(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadDVBTa"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

                If IO.File.Exists(wpath & "all_channel.dat") Then
                    Module_AzBox.ReadALL_CHANNEL(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadALL_CHANNEL"
                System.Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()


            Catch
                ' A failure here is handled the same way as in the other branches: the message is
                ' shown, Tag is set to "OFF" and the form closes.
                frmMessaggio.Testo = msg021 & " " & Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                Close()
                Dispose()
                Exit Sub
            End Try

        End If

        ' The common exit sets Tag to "ON" so the caller knows the shared data were loaded from
        ' the decoder.
        Me.Cursor = Cursors.Default
        Me.Tag = "ON"
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Cancelling leaves Tag at "OFF" so the caller treats the dialog as closed without loading.
    ''' </summary>
    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Cursor = Cursors.Default
        Me.Tag = "OFF"
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Each message is appended on its own line and scrolled into view. DoEvents repaints the log
    ''' while the blocking FTP calls continue on the UI thread.
    ''' </summary>
    Public Sub DisplayInfo(ByVal testo As String)
        txtMessaggio.AppendText(testo & Chr(10))
        txtMessaggio.ScrollToCaret()
        Application.DoEvents()
    End Sub
 

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Without the control box the dialog is normally left through btChiudi or the load path,
        ' and both of these set Tag for the caller.
        ControlBox = False
        ImpostaLingua()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub ImpostaLingua()
        ' An empty s_Lingua keeps the designer texts; otherwise each caption is looked up by its
        ' key in the chosen language.
        If s_Lingua = "" Then Exit Sub

        Label1.Text = CercaTraduzione("Profilo", s_Lingua)
        btSalva.Text = CercaTraduzione("Carica", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("CaricaSettingDecoder", s_Lingua)

    End Sub

End Class
