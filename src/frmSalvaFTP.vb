' Sends the program's channel settings to a receiver chosen from the profiles stored under the
' DogSettings key in HKEY_CURRENT_USER. Load lists the profile subkeys, and the prof field tracks
' the open key of the selected one. btSalva_Click reads the profile's CodSettings and clears old
' output from the ftpTemp folder. It then derives a conversion code from s_Setting_Corrente and
' the profile type, runs the branch for that type (ping, FTP open, system check, conversion, file
' writes, remote delete, upload) and finally sends one telnet command. The outcome goes back
' through Tag: "ON" after a full save, "OFF" after cancel or a failed conversion.
Imports System.IO
Public Class frmSalvaFTP

    ''' <summary>
    ''' Opened writable when the form is constructed, so the DogSettings key must already exist;
    ''' each subkey is one profile, and the key's own "Default" value names the profile to
    ''' preselect.
    ''' </summary>
    Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("DogSettings", True)
    ''' <summary>
    ''' Read-only key of the profile currently shown in cbProfilo; it is always closed before being
    ''' reopened, so at most one profile handle is held, and btSalva_Click reads every connection
    ''' setting from it.
    ''' </summary>
    Dim prof As Microsoft.Win32.RegistryKey

    Private Sub frmSalvaFTP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every subkey name becomes a selectable profile, in the order the registry returns them.
        Dim result() As String = regKey.GetSubKeyNames()
        cbProfilo.DataSource = result
        ' The key needs a "Default" value, because GetValue returns Nothing when it is missing and
        ' ToString then throws.
        ' Mono's registry gives the subkey names in lower case, so the default profile is found
        ' ignoring case.
        cbProfilo.SelectedItem = Array.Find(result, Function(p) String.Compare(p, regKey.GetValue("Default").ToString, True) = 0)

        ' With no profiles there is nothing to save to, so prof stays Nothing and the save button
        ' is disabled rather than letting btSalva_Click run without a profile.
        If result.Length = 0 Then
            btSalva.Enabled = False
            Exit Sub
        End If

        ' The DataSource and SelectedItem assignments above can already have raised
        ' SelectedIndexChanged and opened a key, so that handle is released before the final
        ' selection is opened.
        If prof IsNot Nothing Then prof.Close()
        prof = regKey.OpenSubKey(cbProfilo.SelectedItem)

    End Sub

    ''' <summary>
    ''' Keeps prof in step with the combo; the single-argument OpenSubKey opens the profile
    ''' read-only, which is enough because this form only reads profile values.
    ''' </summary>
    Private Sub cbProfilo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbProfilo.SelectedIndexChanged
        If prof IsNot Nothing Then prof.Close()
        prof = regKey.OpenSubKey(cbProfilo.SelectedItem)
    End Sub

    ''' <summary>
    ''' Runs the whole save; every early exit after a ping, FTP or delete failure restores the
    ''' cursor and both buttons and leaves Tag untouched, while a failed conversion closes the form
    ''' with Tag "OFF".
    ''' </summary>
    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click

        Dim risp As String

        ' c_settings receives the profile's numeric setting type; CInt throws if CodSettings is
        ' missing or not numeric.
        c_settings = CInt(prof.GetValue("CodSettings"))
        ' All the Write routines below write into wpath, and the upload loops send every file
        ' found there, so wpath must point at ftpTemp before any writing starts.
        wpath = ftpTemp
        Me.Cursor = Cursors.WaitCursor

        Dim mydir As DirectoryInfo
        Dim myfiles() As System.IO.FileInfo

        ' An existing folder is emptied of previous output by name; a missing one is created so
        ' the writers have somewhere to write.
        If Directory.Exists(wpath) Then
            mydir = New DirectoryInfo(wpath)
            myfiles = mydir.GetFiles

            ' Only names that match the list below are removed. Any other file left in the ftpTemp folder
            ' is still sent later by the loops that upload the whole folder.
            For Each myfile As FileInfo In myfiles
                ' Lower-casing makes the match case-insensitive; the same prefix list is applied
                ' to the receiver's files in CancellaFileDecoder.
                Dim C1 As String = myfile.Name.ToLower
                If C1 = "satellites.xml" Or C1.StartsWith("lamedb") Or _
                    C1.StartsWith("whitelist") Or C1.StartsWith("blacklist") Or _
                    C1.StartsWith("userbouquet.") Or C1.StartsWith("services.") Or _
                    C1.StartsWith("bouquets.") Or C1.StartsWith("ubouquets.") Or _
                    C1.StartsWith("bouquets.") Or C1.StartsWith("antenna_list.") Or _
                    C1.StartsWith("dvbs.") Or C1.StartsWith("dvbta.") Or _
                    C1.StartsWith("all_channel.") Then
                    myfile.Delete()
                End If
            Next
        Else
            System.IO.Directory.CreateDirectory(ftpTemp)
        End If

        ' -1 means no conversion; a code is set only when the current setting type differs from
        ' the profile's, e.g. s_Setting_Corrente 0 with a SettingType.Neutrino profile gives 3,
        ' while 1 with SettingType.Neutrino matches no pair and stays -1.
        w_flag_Conversione = -1
        If s_Setting_Corrente <> prof.GetValue("CodSettings").ToString Then
            ' The pairs are all distinct, so at most one of these independent Ifs assigns a code.
            If s_Setting_Corrente = 3 And prof.GetValue("CodSettings") = SettingType.Enigma2 Then
                w_flag_Conversione = 1
            End If
            If s_Setting_Corrente = 3 And prof.GetValue("CodSettings") = SettingType.Neutrino Then
                w_flag_Conversione = 2
            End If
            If s_Setting_Corrente = 3 And prof.GetValue("CodSettings") = SettingType.NeutrinoAz Then
                w_flag_Conversione = 2
            End If
            If s_Setting_Corrente = 0 And prof.GetValue("CodSettings") = SettingType.Neutrino Then
                w_flag_Conversione = 3
            End If
            If s_Setting_Corrente = 0 And prof.GetValue("CodSettings") = SettingType.NeutrinoAz Then
                w_flag_Conversione = 3
            End If
            If s_Setting_Corrente = 0 And prof.GetValue("CodSettings") = SettingType.AzBox Then
                w_flag_Conversione = 4
            End If
            If s_Setting_Corrente = 1 And prof.GetValue("CodSettings") = SettingType.Enigma2 Then
                w_flag_Conversione = 5
            End If
            If s_Setting_Corrente = 1 And prof.GetValue("CodSettings") = SettingType.AzBox Then
                w_flag_Conversione = 6
            End If
            If s_Setting_Corrente = 99 And prof.GetValue("CodSettings") = SettingType.Enigma2 Then
                w_flag_Conversione = 7
            End If
            If s_Setting_Corrente = 99 And prof.GetValue("CodSettings") = SettingType.Neutrino Then
                w_flag_Conversione = 8
            End If
            If s_Setting_Corrente = 99 And prof.GetValue("CodSettings") = SettingType.NeutrinoAz Then
                w_flag_Conversione = 8
            End If
            If s_Setting_Corrente = 99 And prof.GetValue("CodSettings") = SettingType.AzBox Then
                w_flag_Conversione = 9
            End If

        End If


        ' Both buttons stay disabled during the transfer because DoEvents keeps the form
        ' processing clicks, and a second save or a close must not start mid-upload.
        btSalva.Enabled = False
        btChiudi.Enabled = False
        Dim ftpDecoder As ftp
        Dim mypingTest As PingTest


        ' Exactly one of the three type branches can match; a profile of any other CodSettings
        ' skips uploading entirely and goes straight to the telnet step.
        If prof.GetValue("CodSettings") = SettingType.Enigma2 Then
            mypingTest = New PingTest
            ' The host is pinged first so an unreachable receiver is reported before any FTP
            ' connection is attempted.
            If mypingTest.HostAvailable(prof.GetValue("Indirizzo").ToString).IsAvailable = False Then
                DisplayInfo("decoder not available")
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If
            ftpDecoder = New ftp

            ' Address, user, password and FTP port all come from the selected profile; CInt throws
            ' if PortaFTP is not numeric.
            If ftpDecoder.OpenFTP(prof.GetValue("Indirizzo").ToString, prof.GetValue("User").ToString, prof.GetValue("Password").ToString, CInt(prof.GetValue("PortaFTP"))) Then
                DisplayInfo("open connection ok" + vbNewLine)
            Else
                DisplayInfo(ftpDecoder.Errore)
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If
            ' For this type the check is made against Dir2; on failure msg049 is shown modally and
            ' the connection is closed before returning.
            If ftpDecoder.isSystemOK(prof.GetValue("Dir2").ToString) = False Then
                frmMessaggio.Testo = msg049
                frmMessaggio.Icona = 0
                frmMessaggio.Tipo = "Display"
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                ftpDecoder.CloseFTP()
                Exit Sub
            End If
            ' Six steps: the conversion plus the five file writers below, each followed by one
            ' Increment(1).
            ProgressBar1.Maximum = 6
            ' Conversion code 1, or the flag_compare flag, forces the adjustment; if it fails the
            ' dialog closes with Tag "OFF" so the caller treats the save as not done.
            If w_flag_Conversione = 1 Or flag_compare = True Then
                If AdeguaConversione_Az_E2() = False Then
                    ftpDecoder.CloseFTP()
                    Me.Cursor = Cursors.Default
                    Me.Tag = "OFF"
                    ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
                    ' alone leaves them disabled.
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ' The 200 ms pause and DoEvents let the label and progress bar repaint between steps;
            ' across the six steps this adds about 1.2 s.
            ProgressBar1.Increment(1)
            lblinfo.Text = "conversion"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteSatellitesXML(wpath)

            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteSatellitesXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteLameDB("V4", wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteLameDB"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteBouquets(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteBouquets"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteBlacklist(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteBlacklist"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteWhitelist(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteWhitelist"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            ' Old settings files are removed from both Dir1 and Dir2 before anything is uploaded;
            ' if either delete fails, the upload is abandoned and the receiver keeps whatever was
            ' not yet deleted.
            If CancellaFileDecoder(ftpDecoder, prof.GetValue("Dir1").ToString) = True Then
                DisplayInfo("** files deleted in " + prof.GetValue("Dir1").ToString + " **")
            Else
                DisplayInfo(ftpDecoder.Errore + " in delete file")
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True

                Exit Sub
            End If
            If CancellaFileDecoder(ftpDecoder, prof.GetValue("Dir2").ToString) = True Then
                DisplayInfo("** files deleted in " + prof.GetValue("Dir2").ToString + " **")
            Else
                DisplayInfo(ftpDecoder.Errore + " in delete file")
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If


            ' The folder is listed again after the writers ran so the newly written files are
            ' included.
            mydir = New DirectoryInfo(wpath)
            myfiles = mydir.GetFiles
            For Each myfile As FileInfo In myfiles
                ' satellites.xml is the only file sent to Dir1; every other file goes to Dir2
                ' under its local name.
                If myfile.Name.ToLower = "satellites.xml" Then

                    If ftpDecoder.WriteFTP(myfile.FullName, prof.GetValue("Dir1").ToString + "/satellites.xml") = True Then
                        DisplayInfo("satellites.xml")
                    Else
                        DisplayInfo(ftpDecoder.Errore + " /satellites.xml")
                        ftpDecoder.CloseFTP()
                        Me.Cursor = Cursors.Default
                        btSalva.Enabled = True
                        btChiudi.Enabled = True
                        ' The first failed upload stops the loop, so files later in the listing
                        ' are not sent and the receiver holds a partial set.
                        Exit Sub
                    End If

                Else

                    If ftpDecoder.WriteFTP(myfile.FullName, prof.GetValue("Dir2").ToString + "/" + myfile.Name) = True Then
                        DisplayInfo(myfile.Name)
                    Else
                        DisplayInfo(ftpDecoder.Errore + " /" + myfile.Name)
                        ftpDecoder.CloseFTP()
                        Me.Cursor = Cursors.Default
                        btSalva.Enabled = True
                        btChiudi.Enabled = True
                        Exit Sub
                    End If

                End If

            Next
            ftpDecoder.CloseFTP()

        End If
        '***************************    neutrino   *************************************

        If (prof.GetValue("CodSettings") = SettingType.Neutrino Or prof.GetValue("CodSettings") = SettingType.NeutrinoAz) Then
            ' SettingType.Neutrino and SettingType.NeutrinoAz share this branch and follow the
            ' same steps as above with a different set of writers.
            mypingTest = New PingTest
            If mypingTest.HostAvailable(prof.GetValue("Indirizzo").ToString).IsAvailable = False Then
                DisplayInfo("decoder not available")
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If
            ftpDecoder = New ftp

            If ftpDecoder.OpenFTP(prof.GetValue("Indirizzo").ToString, prof.GetValue("User").ToString, prof.GetValue("Password").ToString, CInt(prof.GetValue("PortaFTP"))) Then
                DisplayInfo("open connection ok" + vbNewLine)
            Else
                DisplayInfo(ftpDecoder.Errore)
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If

            If ftpDecoder.isSystemOK(prof.GetValue("Dir2").ToString) = False Then
                frmMessaggio.Testo = msg049
                frmMessaggio.Icona = 0
                frmMessaggio.Tipo = "Display"
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                ftpDecoder.CloseFTP()
                Exit Sub
            End If
            ' Five steps: the conversion plus four file writers.
            ProgressBar1.Maximum = 5
            ' Codes 2 and 3 come from the mapping above; flag_compare or flag_import also force
            ' the adjustment, with the same close-and-"OFF" path on failure.
            If w_flag_Conversione = 2 Or w_flag_Conversione = 3 Or w_flag_Conversione = 15 Or flag_compare = True Or flag_import = True Then
                If AdeguaConversione_NT() = False Then
                    ftpDecoder.CloseFTP()
                    Me.Cursor = Cursors.Default
                    Me.Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "conversion"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteSatellitesXML(wpath)

            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteSatellitesXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            ' WriteServicesXML is the only writer here that also receives the conversion code.
            WriteServicesXML(wpath, w_flag_Conversione)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteServicesXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteUBouquetsXML(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteUBouquetsXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteBouquetsXML(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteBouquetsXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            If CancellaFileDecoder(ftpDecoder, prof.GetValue("Dir1").ToString) = True Then
                DisplayInfo("** files deleted in " + prof.GetValue("Dir1").ToString + " **")
            Else
                DisplayInfo(ftpDecoder.Errore + " in delete file")
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If
            If CancellaFileDecoder(ftpDecoder, prof.GetValue("Dir2").ToString) = True Then
                DisplayInfo("** files deleted in " + prof.GetValue("Dir2").ToString + " **")
            Else
                DisplayInfo(ftpDecoder.Errore + " in delete file")
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If

            mydir = New DirectoryInfo(wpath)
            myfiles = mydir.GetFiles
            For Each myfile As FileInfo In myfiles
                If myfile.Name.ToLower = "satellites.xml" Then

                    If ftpDecoder.WriteFTP(myfile.FullName, prof.GetValue("Dir1").ToString + "/satellites.xml") = True Then
                        DisplayInfo("satellites.xml")
                    Else
                        DisplayInfo(ftpDecoder.Errore + " /satellites.xml")
                        ftpDecoder.CloseFTP()
                        Me.Cursor = Cursors.Default
                        btSalva.Enabled = True
                        btChiudi.Enabled = True
                        Exit Sub
                    End If

                Else

                    If ftpDecoder.WriteFTP(myfile.FullName, prof.GetValue("Dir2").ToString + "/" + myfile.Name) = True Then
                        DisplayInfo(myfile.Name)
                    Else
                        DisplayInfo(ftpDecoder.Errore + " /" + myfile.Name)
                        ftpDecoder.CloseFTP()
                        Me.Cursor = Cursors.Default
                        btSalva.Enabled = True
                        btChiudi.Enabled = True
                        Exit Sub
                    End If

                End If

            Next

            ftpDecoder.CloseFTP()

        End If
        '**************************  azbox  ******************************************

        If prof.GetValue("CodSettings") = SettingType.AzBox Then
            ' This branch checks and uploads against Dir1 only; Dir2 is not used for
            ' SettingType.AzBox.
            mypingTest = New PingTest
            If mypingTest.HostAvailable(prof.GetValue("Indirizzo").ToString).IsAvailable = False Then
                DisplayInfo("decoder not available")
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If


            ftpDecoder = New ftp

            If ftpDecoder.OpenFTP(prof.GetValue("Indirizzo").ToString, prof.GetValue("User").ToString, prof.GetValue("Password").ToString, CInt(prof.GetValue("PortaFTP"))) Then
                DisplayInfo("open connection ok" + vbNewLine)
            Else
                DisplayInfo(ftpDecoder.Errore)
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If

            If ftpDecoder.isSystemOK(prof.GetValue("Dir1").ToString) = False Then
                frmMessaggio.Testo = msg049
                frmMessaggio.Icona = 0
                frmMessaggio.Tipo = "Display"
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                ftpDecoder.CloseFTP()
                Exit Sub
            End If
            ' The receiver's version file is read over the open FTP connection and the result
            ' stored in version_firmware_az before the conversion step runs; CInt throws if the
            ' result is not numeric.
            version_firmware_az = CInt(DeterminaVersioneAz(ftpDecoder.version("/MMP/version.txt")))

            ProgressBar1.Maximum = 5
            ' Codes 4, 6 and 9, or flag_compare or flag_import, run Conversione_AZ with the code;
            ' otherwise AdeguaTabelle_Az adjusts the tables, and either failing closes the dialog
            ' with Tag "OFF".
            If w_flag_Conversione = 4 Or w_flag_Conversione = 6 Or w_flag_Conversione = 9 Or w_flag_Conversione = 17 Or flag_compare = True Or flag_import = True Then
                If Conversione_AZ(w_flag_Conversione) = False Then
                    ftpDecoder.CloseFTP()
                    Me.Cursor = Cursors.Default
                    Me.Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub

                End If
            Else
                If AdeguaTabelle_Az() = False Then
                    ftpDecoder.CloseFTP()
                    Me.Cursor = Cursors.Default
                    Me.Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub

                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Increment(1)
            lblinfo.Text = "conversion"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteDVBS(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteDVBS"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteDVBTa(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteDVBTa"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteANTENNA_LIST(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteANTENNA_LIST"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()

            WriteALL_CHANNEL(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteALL_CHANNEL"
            System.Threading.Thread.Sleep(200)

            Application.DoEvents()

            ' Only Dir1 is cleared, matching the single upload directory of this branch.
            If CancellaFileDecoder(ftpDecoder, prof.GetValue("Dir1").ToString) = True Then
                DisplayInfo("** files deleted in " + prof.GetValue("Dir1").ToString + " **")
            Else
                DisplayInfo(ftpDecoder.Errore + " in delete file")
                ftpDecoder.CloseFTP()
                Me.Cursor = Cursors.Default
                btSalva.Enabled = True
                btChiudi.Enabled = True
                Exit Sub
            End If

            mydir = New DirectoryInfo(wpath)
            myfiles = mydir.GetFiles
            For Each myfile As FileInfo In myfiles

                ' Each upload here waits 500 ms first, so four files add about 2 s.
                System.Threading.Thread.Sleep(500)
                If ftpDecoder.WriteFTP(myfile.FullName, prof.GetValue("Dir1").ToString + "/" + myfile.Name) = True Then
                    DisplayInfo(myfile.Name)
                Else
                    DisplayInfo(ftpDecoder.Errore + " /" + myfile.Name)
                    ftpDecoder.CloseFTP()
                    Me.Cursor = Cursors.Default
                    btSalva.Enabled = True
                    btChiudi.Enabled = True
                    Exit Sub
                End If

            Next
            ftpDecoder.CloseFTP()

        End If


        ' Runs after any branch that did not exit early, including when no branch matched; Connect
        ' returns its output through risp, which is logged.
        Dim telnetDecoder As New Telnet_Class
        risp = ""

        telnetDecoder.Connect(prof.GetValue("Indirizzo").ToString, CInt(prof.GetValue("PortaTelnet").ToString), prof.GetValue("User").ToString, prof.GetValue("Password").ToString, risp)
        DisplayInfo(risp)
        ' One command per setting type; a type matching none of these still connects and closes
        ' without sending anything.
        If prof.GetValue("CodSettings") = SettingType.Enigma2 Then
            DisplayInfo(telnetDecoder.TelnetWrite("killall -9 enigma2"))
        End If
        If prof.GetValue("CodSettings") = SettingType.Neutrino Then
            DisplayInfo(telnetDecoder.TelnetWrite("pzapit -c"))
        End If
        If prof.GetValue("CodSettings") = SettingType.NeutrinoAz Then
            DisplayInfo(telnetDecoder.TelnetWrite("pzapit -c"))
        End If
        If prof.GetValue("CodSettings") = SettingType.AzBox Then
            DisplayInfo(telnetDecoder.TelnetWrite("vfd_display -td210 REBOOT"))
        End If

        telnetDecoder.Close()

        Me.Cursor = Cursors.Default
        ' "ON" tells the caller the save completed.
        Me.Tag = "ON"
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Leaving without saving marks the result "OFF"; with ControlBox off, this and the save path
    ''' are the only ways the form closes.
    ''' </summary>
    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Tag = "OFF"
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the remote directory and deletes only files whose lower-cased names match the same
    ''' prefix list used on ftpTemp, returning True when every matching delete succeeded, including
    ''' when nothing matched.
    ''' </summary>
    Public Function CancellaFileDecoder(ByRef myftp As ftp, ByVal directory As String) As Boolean

        Dim microCommando As String
        Dim lista As List(Of String) = myftp.GetDirectoryFtp(directory, "*.*")
        ' A non-empty Errore after the listing is taken as failure, with nothing deleted.
        If myftp.Errore <> "" Then Return False

        For Each tx As String In lista

            microCommando = tx.ToLower

            If microCommando = "satellites.xml" Or microCommando.StartsWith("lamedb") Or _
                microCommando.StartsWith("whitelist") Or microCommando.StartsWith("blacklist") Or _
                microCommando.StartsWith("userbouquet.") Or microCommando.StartsWith("services.") Or _
                microCommando.StartsWith("bouquets.") Or microCommando.StartsWith("ubouquets.") Or _
                microCommando.StartsWith("bouquets.") Or microCommando.StartsWith("antenna_list.") Or _
                microCommando.StartsWith("dvbs.") Or microCommando.StartsWith("dvbta.") Or _
                microCommando.StartsWith("all_channel.") Then
                If myftp.DeleteFTP(tx) Then
                    DisplayInfo("delete " + tx.ToString)
                Else
                    DisplayInfo(myftp.Errore + "  delete " + tx.ToString)
                    ' The connection is closed at the first failed delete, so later matching files
                    ' are left on the receiver.
                    myftp.CloseFTP()
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The shared log for every step: each message goes on its own line, the box scrolls to it, and
    ''' DoEvents repaints it while the blocking save keeps the UI thread busy.
    ''' </summary>
    Public Sub DisplayInfo(ByVal testo As String)
        txtMessaggio.AppendText(testo + vbLf)
        txtMessaggio.ScrollToCaret()
        Application.DoEvents()
    End Sub

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Hiding the control box removes the window close button, so the form can only close
        ' through btSalva or btChiudi, each of which sets Tag.
        ControlBox = False
        ' Must follow InitializeComponent because it writes to controls the designer creates.
        ImpostaLingua()
    End Sub

    Public Sub ImpostaLingua()
        ' With no language selected the designer's texts stay as they are.
        If s_Lingua = "" Then
            Exit Sub
        End If
        Label1.Text = CercaTraduzione("Profilo", s_Lingua)
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        lblHeader.Text = CercaTraduzione("SalvaSettingDecoder", s_Lingua)
    End Sub
End Class
