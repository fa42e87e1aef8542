' A Windows Forms dialog lets the user browse drives and folders in a TreeView that loads lazily.
' It checks whether the chosen folder holds the key file for the settings format picked in
' cbSettings, then loads that format's files through the Read routines and closes. The last valid
' folder is kept under the DogSettings registry key as "Filepath". Load splits that path and walks
' the tree down from the drive root to reopen it. btSalva_Click sets the shared wpath and
' s_Setting_Corrente, updates controls on DogSettings, and reports the outcome in Me.Tag: "ON"
' when a load runs to its end, "OFF" after a read error or when btChiudi is clicked.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.IO

Public Class frmCaricaFile

    ''' <summary>
    ''' Normalized full path of the last node the user tried to select, set in
    ''' treeView1_BeforeSelect even when the key file is missing. On the first Load it is taken from
    ''' the registry instead. cbSettings_SelectedIndexChanged re-checks this folder when the format
    ''' changes.
    ''' </summary>
    Private currNode As String
    ''' <summary>
    ''' Opened writable (True) because treeView1_BeforeSelect and cbSettings_SelectedIndexChanged
    ''' write "Filepath" back to it.
    ''' </summary>
    Private regKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("DogSettings", True)
    Private prof As RegistryKey

    ''' <summary>
    ''' Reopens the tree at the remembered folder. With no Filepath stored, it picks the first drive
    ''' and shows btSalva disabled until a folder holding the key file is selected.
    ''' </summary>
    Private Sub frmCaricaFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The items are DriveInfo objects, and cbDriver_SelectedIndexChanged casts SelectedValue
        ' back to DriveInfo.
        cbDriver.DataSource = My.Computer.FileSystem.Drives

        Dim _filePath As String

        If currNode Is Nothing Then
            _filePath = regKey.GetValue("Filepath")
            currNode = regKey.GetValue("Filepath")
        Else
            _filePath = currNode
        End If

        If _filePath Is Nothing Then
            cbDriver.SelectedIndex = 0
            btSalva.Visible = True
            btSalva.Enabled = False
            Return
        End If

        ' Paths come from TreeNode.FullPath, which joins the root text "C:\" to the next name with
        ' another "\". For example, "C:\\Users\Me\Sat" becomes "C:\Users\Me\Sat" and splits into
        ' {"C:", "Users", "Me", "Sat"}, with dirs(0) as the drive. A Linux path such as "/home/me/Sat"
        ' has its "/" turned into "\" first, so dirs(0) is "" and the root node is "\", the root folder.
        Dim dirs As String() = Strings.Split(Replace(Replace(_filePath, "/", "\"), "\\", "\"), "\")

        ' Shows the drive part of the path. For example, "C:" plus "\" gives "C:\".
        cbDriver.Text = dirs(0).ToString + "\"

        TreeView1.Nodes.Clear()
        ' Image index 1 marks the drive root, while FillChildNodes gives folders image 0.
        Dim RootNode As New TreeNode(dirs(0) + "\", 1, 1) 'qui il nodo padre
        TreeView1.Nodes.Add(RootNode)
        ' Only the root's direct subfolders are read here; deeper levels are read when their nodes
        ' expand.
        FillChildNodes(RootNode)
        TreeView1.Nodes(0).Expand()

        Dim AvailableDirs As TreeNode
        Dim idx As Integer = 0
        AvailableDirs = New TreeNode
        Dim tmp As Object = Me.TreeView1
        ' Walks one name per level. For "C:\Users\Me\Sat", i=1 finds "Users" under the root, i=2
        ' finds "Me" under Users, and i=3 finds "Sat". Expanding each match before the next pass
        ' runs BeforeExpand, which loads the children the next pass searches.
        For i As Integer = 1 To dirs.Length - 1
            ' idx is the index of the node selected in the previous step; on the first pass it is
            ' 0, the root node. Each name is sought among that node's children only, so a folder
            ' of the same name elsewhere in the loaded tree is not taken.
            tmp = tmp.Nodes.Item(idx)
            ' Assigning SelectedNode raises BeforeSelect, which re-checks that folder for the key
            ' file, updates currNode and sets btSalva's state.
            TreeView1.SelectedNode = GetNode(dirs(i), tmp.Nodes)
            ' A name with no matching node, such as a folder deleted since it was saved, clears
            ' the selection and stops the walk there.
            If (TreeView1.SelectedNode Is Nothing) Then
                Exit For
            Else
                TreeView1.Select()
                ' The last folder is selected but not expanded, so its subfolders load only if the
                ' user opens it.
                If i <> dirs.Length - 1 Then
                    tmp.Nodes.Item(TreeView1.SelectedNode.Index).Expand()
                End If
                ' Index is the position inside the parent's Nodes, which is what
                ' tmp.Nodes.Item(idx) on the next pass needs.
                idx = TreeView1.SelectedNode.Index
            End If
        Next


    End Sub

    ''' <summary>
    ''' Adds one child per subdirectory, each with a "*" placeholder child so the node shows an
    ''' expand glyph without reading deeper folders. An exception, for example a folder that cannot
    ''' be listed, is shown in a message box and keeps the children added before it.
    ''' </summary>
    Private Sub FillChildNodes(ByVal node As TreeNode)
        Try
            Dim dirInfo As DirectoryInfo
            ' FullPath joins the root text "C:\" with another "\", and the Replace calls collapse
            ' the doubled separator before DirectoryInfo sees it.
            dirInfo = New DirectoryInfo(Replace(Replace(node.FullPath, "/", "\"), "\\", "\"))

            Dim subNode As TreeNode
            For Each subDir As DirectoryInfo In dirInfo.GetDirectories
                subNode = New TreeNode(subDir.Name, 0, 0)
                node.Nodes.Add(subNode)
                subNode.Nodes.Add("*")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A first child of "*" marks a node whose folders are not yet read. After it is cleared and
    ''' filled, later expands find real children and skip the reload.
    ''' </summary>
    Private Sub treeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        If e.Node.Nodes(0).Text = "*" Then
            e.Node.Nodes.Clear()
            FillChildNodes(e.Node)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the newly chosen drive. A drive that is not ready gets a single "**"
    ''' node (key "-", image 0) instead, so nothing is read from it.
    ''' </summary>
    Private Sub cbDriver_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDriver.SelectedIndexChanged

        TreeView1.Nodes.Clear()
        If Not CType(cbDriver.SelectedValue, IO.DriveInfo).IsReady Then
            TreeView1.Nodes.Add("-", "**", 0)
            Return
        End If

        Dim MyNode As New TreeNode((CType(cbDriver.SelectedValue, IO.DriveInfo)).Name, 1, 1)
        TreeView1.Nodes.Add(MyNode)
        FillChildNodes(MyNode)
        TreeView1.Nodes(0).Expand()

    End Sub

    ''' <summary>
    ''' Maps the selected format to the file pattern that identifies it and records the folder as
    ''' currNode. Only when a matching file exists is the folder stored as registry Filepath and
    ''' btSalva enabled. Any exception is swallowed, leaving btSalva as it was while currNode
    ''' already holds the new path.
    ''' </summary>
    Private Sub treeView1_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        Try

            Dim _strFind As String = ""
            ' Indexes 1 and 2 share a pattern, as do 4 and 5. Index 6 uses "*.sd", so any file
            ' with that extension counts. This table is repeated in
            ' cbSettings_SelectedIndexChanged and matches the branches of btSalva_Click, so all
            ' three must change together.
            If cbSettings.SelectedIndex = 0 Then _strFind = "lamedb"
            If cbSettings.SelectedIndex = 1 Then _strFind = "ubouquets.xml"
            If cbSettings.SelectedIndex = 2 Then _strFind = "ubouquets.xml"
            If cbSettings.SelectedIndex = 3 Then _strFind = "all_channel.dat"
            If cbSettings.SelectedIndex = 4 Then _strFind = "tv_prog.xml"
            If cbSettings.SelectedIndex = 5 Then _strFind = "tv_prog.xml"
            If cbSettings.SelectedIndex = 6 Then _strFind = "*.sd"

            currNode = Replace(Replace(e.Node.FullPath, "/", "\"), "\\", "\")
            Dim dirInfo As DirectoryInfo
            dirInfo = New DirectoryInfo(currNode)

            ' A plain name such as "lamedb" matches only that file, while "*.sd" matches any file
            ' ending in that extension.
            If dirInfo.GetFiles(_strFind).Length > 0 Then
                regKey.SetValue("Filepath", currNode)
                btSalva.Enabled = True
            Else
                btSalva.Enabled = False
            End If

            TreeView1.Select()
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Depth-first search: each node's text is compared first, then its loaded descendants, before
    ''' moving to the next sibling. The first match wins, and Nothing comes back when no node
    ''' matches, since the function then ends without a Return.
    ''' </summary>
    Private Function GetNode(ByVal text As String, ByVal parentCollection As TreeNodeCollection) As TreeNode
        Dim node As TreeNode
        For Each node In parentCollection
            If node.Text = text Then
                Return node
            ElseIf node.GetNodeCount(False) > 0 Then
                node = GetNode(text, node.Nodes)
                If Not (node Is Nothing) Then
                    Return node
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Both buttons share this handler and are told apart by comparing the late-bound sender.name.
    ''' The walk matches Load's, but every folder reached is expanded, including the last. Each
    ''' selection along the way raises BeforeSelect, so btSalva ends up reflecting the deepest
    ''' folder found.
    ''' </summary>
    Private Sub btDesktop_Documenti(ByVal sender As Object, ByVal e As System.EventArgs) Handles btDocumenti.Click, btDesktop.Click

        Dim _filePath As String = ""

        If sender.name = btDesktop.Name Then
            _filePath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If

        If sender.name = btDocumenti.Name Then
            ' SpecialFolder.Personal is the user's documents folder.
            _filePath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If

        Dim dirs As String() = Strings.Split(Replace(Replace(_filePath, "/", "\"), "\\", "\"), "\")

        cbDriver.Text = dirs(0).ToString + "\"

        TreeView1.Nodes.Clear()
        Dim RootNode As New TreeNode(dirs(0) + "\", 1, 1) 'qui il nodo padre
        TreeView1.Nodes.Add(RootNode)
        FillChildNodes(RootNode)
        TreeView1.Nodes(0).Expand()

        Dim AvailableDirs As TreeNode
        Dim idx As Integer = 0
        AvailableDirs = New TreeNode
        Dim tmp As Object = Me.TreeView1
        For i As Integer = 1 To dirs.Length - 1
            tmp = tmp.Nodes.Item(idx)
            TreeView1.SelectedNode = GetNode(dirs(i), tmp.Nodes)
            If (TreeView1.SelectedNode Is Nothing) Then
                Exit For
            Else
                TreeView1.Select()
                tmp.Nodes.Item(TreeView1.SelectedNode.Index).Expand()
                idx = TreeView1.SelectedNode.Index
            End If
        Next

    End Sub

    ''' <summary>
    ''' Loads the selected format from the selected folder. wpath gets a trailing "\" so file names
    ''' can be appended directly, for example "C:\Users\Me\Sat\" plus "lamedb". With Tag "NORESET"
    ''' the DogSettings label, s_Setting_Corrente and button visibility are left alone, but the
    ''' files are still read.
    ''' </summary>
    Private Sub btSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalva.Click

        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        wpath = Replace(Replace(TreeView1.SelectedNode.FullPath, "/", "\"), "\\", "\") + "\"
        Me.Cursor = Cursors.WaitCursor

        ' Tag is an Object, so the comparison is late bound. A Tag of Nothing compares as an empty
        ' string and the block runs.
        If Me.Tag <> "NORESET" Then

            DogSettings.lblInfoSettings.Text = cbSettings.Text
            s_Setting_Corrente = cbSettings.SelectedIndex

            ' Formats 0 to 2 show both DogSettings buttons, format 3 hides both, and formats 4 to
            ' 6 hide the marker button and show the radio button.
            If s_Setting_Corrente = 3 Then
                DogSettings.InserisciMarkerPreferiti.Visible = False
                DogSettings.btSelectRadio.Visible = False
            End If

            If s_Setting_Corrente = 0 Or s_Setting_Corrente = 1 Or s_Setting_Corrente = 2 Then
                DogSettings.InserisciMarkerPreferiti.Visible = True
                DogSettings.btSelectRadio.Visible = True

            End If

            If s_Setting_Corrente = 4 Then
                DogSettings.InserisciMarkerPreferiti.Visible = False
                DogSettings.btSelectRadio.Visible = True

            End If

            If s_Setting_Corrente = 5 Then
                DogSettings.InserisciMarkerPreferiti.Visible = False
                DogSettings.btSelectRadio.Visible = True
            End If

            If s_Setting_Corrente = 6 Then
                DogSettings.InserisciMarkerPreferiti.Visible = False
                DogSettings.btSelectRadio.Visible = True
            End If

        End If

        ' Format 0 reads satellites.xml, lamedb, blacklist and bouquets.tv in that order, skipping
        ' any missing file. Maximum 4 matches the four Increment calls. Sleep plus DoEvents lets
        ' the label and bar repaint before each read blocks the UI thread.
        If cbSettings.SelectedIndex = 0 Then
            Try
                ProgressBar1.Maximum = 4
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadSatelite"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()
                If File.Exists(wpath + "satellites.xml") Then
                    ReadSatelite(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadLameDB"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()
                If File.Exists(wpath + "lamedb") Then
                    ReadLameDB(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadBlacklist"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()
                If File.Exists(wpath + "blacklist") Then
                    ReadBlacklist(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadBouquets"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()
                If File.Exists(wpath + "bouquets.tv") Then
                    ReadBouquets(wpath)
                End If

            Catch
                ' On a read error the remaining reads of this branch are skipped. The message
                ' shows msg021 with the error text, and Tag "OFF" tells the caller the load failed
                ' before the form closes.
                frmMessaggio.Testo = msg021 + " " & Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
                ' alone leaves them disabled.
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        ' Formats 1 and 2 read satellites.xml, services.xml and ubouquets.xml. Here the satellites
        ' read happens before its progress step is shown.
        If cbSettings.SelectedIndex = 1 Or cbSettings.SelectedIndex = 2 Then

            Try
                ProgressBar1.Maximum = 3
                If File.Exists(wpath + "satellites.xml") Then
                    ReadSatelite(wpath)
                End If
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadSatelite"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadServices"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()
                If File.Exists(wpath + "services.xml") Then
                    ReadServices(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadUBouquets"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()
                If File.Exists(wpath + "ubouquets.xml") Then
                    ReadUBouquets(wpath)
                End If

            Catch
                frmMessaggio.Testo = msg021 + " " + Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try
        End If


        ' Format 3 reads DVBS.dat, DVBTa.dat, antenna_list.dat and all_channel.dat, with four
        ' steps for Maximum 4.
        If cbSettings.SelectedIndex = 3 Then

            Try
                ProgressBar1.Maximum = 4
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadDVBS"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "DVBS.dat") Then
                    ReadDVBS(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadDVBTa"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "DVBTa.dat") Then
                    ReadDVBTa(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadANTENNA_LIST"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "antenna_list.dat") Then
                    ReadANTENNA_LIST(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadALL_CHANNEL"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "all_channel.dat") Then
                    ReadALL_CHANNEL(wpath)
                End If

            Catch
                frmMessaggio.Testo = msg021 + " " + Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try

        End If

        ' Formats 4 and 5 read six XML files, one progress step each, matching Maximum 6.
        If cbSettings.SelectedIndex = 4 Or cbSettings.SelectedIndex = 5 Then

            Try
                ProgressBar1.Maximum = 6
                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadSatXML"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "sat.xml") Then
                    ReadSatXML(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadSat_t_XML"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "sat_t.xml") Then
                    ReadSat_T_XML(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadTVProgXML"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "tv_prog.xml") Then
                    ReadTVProgXML(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadRadioProgXML"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "radio_prog.xml") Then
                    ReadRadioProgXML(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadTvFavXML"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "tv_fav.xml") Then
                    ReadTvFavXML(wpath)
                End If

                ProgressBar1.Increment(1)
                lblinfo.Text = "ReadRadioFavXML"
                System.Threading.Thread.Sleep(200)
                Windows.Forms.Application.DoEvents()

                If File.Exists(wpath + "radio_fav.xml") Then
                    ReadRadioFavXML(wpath)
                End If

            Catch
                frmMessaggio.Testo = msg021 + " " + Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try

        End If

        ' Format 6 treats the .sd file as a zip archive, extracts it under ftpTemp, and reads the
        ' extracted files. With several .sd files frmSelezionaFile asks which one to use, and its
        ' fileSelect is joined to wpath as a bare name. With exactly one, that file is used.
        If cbSettings.SelectedIndex = 6 Then

            Dim vPath As String
            Dim vExtractTo As String

            Dim varAr() As String = Directory.GetFiles(wpath, "*.sd")
            If varAr.Length > 1 Then
                frmSelezionaFile.ListBox1.Items.Clear()
                frmSelezionaFile.lista = varAr
                frmSelezionaFile.Icona = 5
                frmSelezionaFile.ShowDialog()
                If frmSelezionaFile.Risposta = False Then
                    ' Cancelling the choice returns with the form still open and nothing read.
                    Exit Sub
                Else
                    varAr(0) = wpath + frmSelezionaFile.fileSelect
                End If
            End If

            ' Deleting the old folder recursively keeps files from an earlier extraction from
            ' being read as part of this one.
            If Directory.Exists(ftpTemp) Then
                Directory.Delete(ftpTemp, True)
            End If


            ' CreateDirectory also creates ftpTemp itself and any missing parent folders.
            Directory.CreateDirectory(ftpTemp & "\gifly\")

            vPath = varAr(0)
            vExtractTo = ftpTemp & "\gifly\"

            Try
                ' Ionic.Zip extracts every entry, overwriting existing files without asking. Using
                ' releases the archive file afterwards.
                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(vPath)
                    zip.ExtractAll(vExtractTo, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                End Using
            Catch exc1 As Exception
                MessageBox.Show(String.Format("There's been a problem extracting that zip file.  {0}", exc1.Message), "Error Extracting", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' An extraction failure returns without closing the form or changing Tag.
                Exit Sub
            End Try

            Try
            ProgressBar1.Maximum = 4
            ProgressBar1.Increment(1)
            lblinfo.Text = "Group_XML"
            System.Threading.Thread.Sleep(200)
            Windows.Forms.Application.DoEvents()

            If File.Exists(vExtractTo + "group.xml") Then
                Read_goup_XML(vExtractTo)
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "SATEINFO_ini"
            System.Threading.Thread.Sleep(200)
            Windows.Forms.Application.DoEvents()

            If File.Exists(vExtractTo + "hdtv\TransUsing\SATEINFO.ini") Then
                Read_SATEINFO(vExtractTo + "\hdtv\TransUsing\")
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "AnntennaConfig.ini"
            System.Threading.Thread.Sleep(200)
            Windows.Forms.Application.DoEvents()

            If File.Exists(vExtractTo + "hdtv\TransUsing\AnntennaConfig.ini") Then
                Read_ANTENNACONFIG(vExtractTo + "\hdtv\TransUsing\")
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "program.db"
            System.Threading.Thread.Sleep(200)
            Windows.Forms.Application.DoEvents()

            If File.Exists(vExtractTo + "hdtv\program.db") Then
                Read_PROGRAM(vExtractTo + "\hdtv\program.db")
            End If

            Catch
                frmMessaggio.Testo = msg021 + " " + Err.Description
                frmMessaggio.Tipo = "Display"
                frmMessaggio.Icona = 5
                frmMessaggio.ShowDialog()
                Me.Cursor = Cursors.Default
                Me.Tag = "OFF"
                Me.Close()
                Me.Dispose()
                Exit Sub
            End Try

        End If


        ' Reached only when no branch returned early. Tag "ON" lets the caller tell a completed
        ' load from a cancel or an error.
        Me.Cursor = Cursors.Default
        Me.Tag = "ON"
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes without loading anything, and Tag "OFF" marks it as cancelled.
    ''' </summary>
    Private Sub btChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btChiudi.Click
        Me.Cursor = Cursors.Default
        Me.Tag = "OFF"
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' With no control box, the form closes only through its own buttons, which set Tag first.
    ''' </summary>
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        ImpostaLingua()

        Me.ControlBox = False

        ' Detaching the handler while binding tbTipoSistema keeps the binding's index changes from
        ' running the folder check.
        RemoveHandler cbSettings.SelectedIndexChanged, AddressOf cbSettings_SelectedIndexChanged
        cbSettings.ValueMember = "CodSistema"
        cbSettings.DisplayMember = "DesSistema"
        cbSettings.DataSource = tbTipoSistema
        AddHandler cbSettings.SelectedIndexChanged, AddressOf cbSettings_SelectedIndexChanged


        Dim prof As Microsoft.Win32.RegistryKey

        ' The "Default" value names a profile subkey, and its CodSettings gives the starting
        ' format.
        prof = regKey.OpenSubKey(regKey.GetValue("Default").ToString)

        ' A c_settings of 0 cannot be told apart from the first format having been chosen, so 0
        ' falls back to the profile's CodSettings. Setting SelectedIndex here runs the handler,
        ' which returns at once because no node is selected yet.
        If c_settings = 0 Then
            cbSettings.SelectedIndex = (prof.GetValue("CodSettings"))
        Else
            cbSettings.SelectedIndex = c_settings
        End If


    End Sub

    ''' <summary>
    ''' With no language set, the designer texts stay. Otherwise each control's text is looked up by
    ''' key for s_Lingua.
    ''' </summary>
    Public Sub ImpostaLingua()
        If s_Lingua = "" Then Exit Sub
        btSalva.Text = CercaTraduzione("Apri", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        btDesktop.Text = CercaTraduzione("Desktop", s_Lingua)
        btDocumenti.Text = CercaTraduzione("Documenti", s_Lingua)
        lblHeader.Text = CercaTraduzione("CaricaSettingFile", s_Lingua)
    End Sub

    ''' <summary>
    ''' Re-checks currNode against the new format's pattern and stores the index in c_settings, so
    ''' the next time the form is created it starts on the same format. When the folder holds the
    ''' new key file, it is also saved as Filepath.
    ''' </summary>
    Private Sub cbSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSettings.SelectedIndexChanged
        If TreeView1.SelectedNode Is Nothing Then Exit Sub

        Dim _strFind As String = ""
        If cbSettings.SelectedIndex = 0 Then _strFind = "lamedb"
        If cbSettings.SelectedIndex = 1 Then _strFind = "ubouquets.xml"
        If cbSettings.SelectedIndex = 2 Then _strFind = "ubouquets.xml"
        If cbSettings.SelectedIndex = 3 Then _strFind = "all_channel.dat"
        If cbSettings.SelectedIndex = 4 Then _strFind = "tv_prog.xml"
        If cbSettings.SelectedIndex = 5 Then _strFind = "tv_prog.xml"
        If cbSettings.SelectedIndex = 6 Then _strFind = "*.sd"
        c_settings = cbSettings.SelectedIndex
        Dim dirInfo As DirectoryInfo

        dirInfo = New DirectoryInfo(currNode)

        If dirInfo.GetFiles(_strFind).Length > 0 Then
            regKey.SetValue("Filepath", currNode)
            btSalva.Enabled = True
        Else
            btSalva.Enabled = False
        End If

        TreeView1.Select()

    End Sub


End Class
