' Lets the user pick a destination folder and saves the current channel settings there in the
' format chosen in cbSettings. The folder tree is built from the drive list and filled lazily:
' each folder node gets a "*" placeholder that is swapped for real subfolders on first expand. The
' last folder used is kept in the registry value "Filepath", and Load walks the tree back down to
' it. On Save, old receiver files are deleted from the folder, a conversion flag is derived from
' the current and the target format, and the matching conversion, adaptation and writer routines
' run in order. Format 6 output is staged in a temporary folder and zipped, and the form's Tag
' ends as "ON" or "OFF" before it closes and disposes itself.
Imports Ionic.Zip
Public Class frmSalvaFile
    ''' <summary>
    ''' Folder path to reopen; when it is still Nothing at load time, the Load handler fills it from
    ''' the registry value "Filepath".
    ''' </summary>
    Dim currNode As String
    ''' <summary>
    ''' User settings key under HKEY_CURRENT_USER, opened writable in New so the folder-creation
    ''' handlers can store "Filepath"; Load reads that value and New reads "Default" from it.
    ''' </summary>
    Private regKey As Microsoft.Win32.RegistryKey
    Private prof As Microsoft.Win32.RegistryKey

#Region "Load form"

    ''' <summary>
    ''' Lists the drives, then rebuilds the tree for the stored folder's drive and walks down it one
    ''' path part at a time, selecting and expanding each match so the last saved folder reappears
    ''' selected.
    ''' </summary>
    Private Sub frmCaricaFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ''cerco l'ultimo percorso utilizzato
        cbDriver.DataSource = My.Computer.FileSystem.Drives

        Dim wfoldername As String

        '' se NON sono entrato successivamente senza destinazione è arrivato sulla vecchia pagina
        If currNode Is Nothing Then
            ' GetValue returns Nothing when the value is absent, which leads to the branch below
            ' that shows the first drive.
            wfoldername = regKey.GetValue("Filepath")
            currNode = regKey.GetValue("Filepath")
        Else
            wfoldername = currNode
        End If

        If wfoldername Is Nothing Then
            ' With no stored path, the first drive is shown and Save is disabled until a folder is
            ' selected.
            cbDriver.SelectedIndex = 0
            btSalva.Visible = True
            btSalva.Enabled = False

        Else
            ' Doubled backslashes from a stored FullPath are collapsed before splitting. Without
            ' this, "D:\\Music\Dog" would split into "D:", "", "Music", "Dog", and the empty part
            ' would stop the walk below. With it, the parts are "D:", "Music", "Dog", and the root
            ' node becomes "D:\". A Linux "/" is turned into "\" first, so "/home/me" gives "", "home",
            ' "me" and the root node "\", the root folder.
            Dim arr() As String = Split(Replace(Replace(wfoldername, "/", "\"), "\\", "\"), "\")
            ' Shows the stored path's drive in the combo, e.g. "D:\" for "D:\Music\Dog".
            cbDriver.Text = arr(0).ToString + "\"

            ' Populate the TreeView with the DriveInfo data.
            TreeView1.Nodes.Clear()

            ' The root uses image index 1 while folder nodes from FillChildNodes use 0; the root
            ' is filled and expanded at once, so the first-level folders show without waiting for
            ' a BeforeExpand.
            Dim wroot As New TreeNode(arr(0) + "\", 1, 1)
            TreeView1.Nodes.Add(wroot)
            FillChildNodes(wroot)

            TreeView1.Nodes(0).Expand()
            '' end populate the TreeView

            Dim selectedNode As New TreeNode
            Dim wparent As Object = TreeView1
            Dim x As Integer = 0
            ' Worked case for "D:\Music\Dog": pass 1 finds "Music" under the root and expands it,
            ' which loads its subfolders; pass 2 finds "Dog" and leaves it selected.
            For i = 1 To arr.Length - 1
                ' wparent steps down through the child at index x, the node picked on the previous
                ' pass. It starts at the TreeView itself, so the first step lands on the root (x =
                ' 0). Each part is sought among that node's children only, so a folder of the same
                ' name elsewhere in the loaded tree is not taken.
                wparent = wparent.Nodes(x)
                TreeView1.SelectedNode = GetNode(arr(i), wparent.Nodes)
                ' If a part no longer exists on disk, GetNode returns Nothing, which clears the
                ' selection, and the walk stops; Save then does nothing until a folder is picked.
                If TreeView1.SelectedNode Is Nothing Then Exit For
                TreeView1.Select()
                ' Expanding fills the children through treeView1_BeforeExpand so the next pass can
                ' find the next part; the last folder is left collapsed.
                If i <> arr.Length - 1 Then wparent.Nodes(TreeView1.SelectedNode.Index).Expand()
                x = TreeView1.SelectedNode.Index


            Next
        End If

    End Sub
    ''' <summary>
    ''' Adds one node per subfolder of the folder named by the node's path, each with a "*"
    ''' placeholder child so it shows an expand sign without its contents being read yet; the real
    ''' subfolders replace the placeholder on first expand.
    ''' </summary>
    Private Sub FillChildNodes(ByVal node As TreeNode)

        Try
            ' The tree's FullPath doubles the backslash after the root, because the root text
            ' "D:\" already ends with one and the separator adds another, giving "D:\\Music". Here,
            ' as for the save folder, "/" becomes "\" and the double is collapsed, since on Linux a
            ' path starting with two separators ("/\tmp", "\\tmp") is taken for a network share.
            Dim dir As New System.IO.DirectoryInfo(Replace(Replace(node.FullPath, "/", "\"), "\\", "\"))
            ' GetDirectories returns the whole list before the loop starts, so when it throws, for
            ' instance on a folder without access rights, no child is added and only the message
            ' is shown.
            For Each folder As System.IO.DirectoryInfo In dir.GetDirectories
                Dim child As New TreeNode(folder.Name, 0, 0)
                node.Nodes.Add(child)
                child.Nodes.Add("*")
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString())
        End Try
    End Sub

#End Region

#Region "Eventi TreeView"
    ''' <summary>
    ''' Lazy load: a first child with text "*" marks a node not yet filled. Once filled, a node is
    ''' not read again, so folders made on disk later show up only when the tree is rebuilt or
    ''' through the add-folder handlers. A folder without subfolders ends with no children.
    ''' </summary>
    Private Sub treeView1_BeforeExpand(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        Dim selectedNode As TreeNode = e.Node

        If selectedNode.Nodes(0).Text = "*" Then
            selectedNode.Nodes.Clear()
            FillChildNodes(selectedNode)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from the chosen drive's root. A drive that is not ready, such as a reader
    ''' with no media, gets a single "**" node with key "-" instead of being read, because reading
    ''' it would fail.
    ''' </summary>
    Private Sub cbDriver_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDriver.SelectedIndexChanged
        ' Populate the TreeView with the DriveInfo data.
        TreeView1.Nodes.Clear()
        If Not CType(cbDriver.SelectedValue, System.IO.DriveInfo).IsReady Then
            TreeView1.Nodes.Add("-", "**", 0)
            Exit Sub
        End If

        ' DriveInfo.Name is the root with its trailing separator, e.g. "C:\", the same form as the
        ' root text built in Load.
        Dim root As New TreeNode(CType(cbDriver.SelectedValue, System.IO.DriveInfo).Name, 1, 1)
        TreeView1.Nodes.Add(root)
        FillChildNodes(root)

        TreeView1.Nodes(0).Expand()

    End Sub

    ''' <summary>
    ''' Any selection, including the ones made in code while a path is restored, enables Save; it
    ''' starts disabled only when no stored path existed.
    ''' </summary>
    Private Sub treeView1_BeforeSelect(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        btSalva.Enabled = True
    End Sub

#End Region

#Region "Eventi creazione cartella"

    ''' <summary>
    ''' Depth-first search of the collection: returns the first node whose Text equals text;
    ''' otherwise it recurses into any node that has children, including unexpanded ones whose only
    ''' child is the "*" placeholder. When nothing matches, including for an empty collection, the
    ''' function returns Nothing.
    ''' </summary>
    Private Function GetNode(ByVal text As String, _
ByVal parentCollection As TreeNodeCollection) As TreeNode

        Dim result As TreeNode
        For Each node As TreeNode In parentCollection
            ' Test the node name.
            If node.Text = text Then
                result = node
            ElseIf node.GetNodeCount(False) > 0 Then
                result = GetNode(text, node.Nodes)
            End If
            ' A match found deep in a subtree ends the whole search at once, so a match under an
            ' earlier sibling wins over a later one.
            If Not result Is Nothing Then
                Return result
            End If

        Next
    End Function

    ''' <summary>
    ''' Asks for a name through frmInput, whose Tag carries the name and stays Nothing on cancel. It
    ''' then creates the folder on disk under the selected node's path, adds and selects a matching
    ''' node, and stores its path in the registry so the form reopens there.
    ''' </summary>
    Private Sub btAddDir_Click(sender As Object, e As EventArgs) Handles btAddDir.Click
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        ' A node with empty text has no usable path to create a folder under.
        If TreeView1.SelectedNode.Text = "" Then Exit Sub

        Dim w_frm1 As New frmInput
        w_frm1.Testo = "Nome directory"
        w_frm1.ShowDialog()

        If w_frm1.Tag Is Nothing Then Exit Sub

        ' Expanded first: the first expand swaps the "*" placeholder for the folders on disk and
        ' would drop a node added before it.
        TreeView1.SelectedNode.Expand()
        '' aggiungo il nodo alla cartella
        System.IO.Directory.CreateDirectory(Replace(Replace(TreeView1.SelectedNode.FullPath, "/", "\"), "\\", "\") + "\" + w_frm1.Tag)
        ' The new node gets no "*" placeholder; a folder just created has no subfolders to load.
        Dim s = TreeView1.SelectedNode.Nodes.Add(w_frm1.Tag)
        TreeView1.SelectedNode = s
        TreeView1.Select()


        '' scrivo la directory in registry
        regKey.SetValue("Filepath", TreeView1.SelectedNode.FullPath)

    End Sub

    ''' <summary>
    ''' Context-menu twin of btAddDir_Click with the same steps; a change to one handler should be
    ''' made to the other as well.
    ''' </summary>
    Private Sub CreaCartellaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreaCartellaToolStripMenuItem.Click
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        If TreeView1.SelectedNode.Text = "" Then Exit Sub


        Dim w_frm1 As New frmInput
        w_frm1.Testo = "Nome directory"
        w_frm1.ShowDialog()


        If w_frm1.Tag Is Nothing Then Exit Sub

        ' Expanded first: the first expand swaps the "*" placeholder for the folders on disk and
        ' would drop a node added before it.
        TreeView1.SelectedNode.Expand()
        '' aggiungo il nodo alla cartella
        System.IO.Directory.CreateDirectory(Replace(Replace(TreeView1.SelectedNode.FullPath, "/", "\"), "\\", "\") + "\" + w_frm1.Tag)

        Dim s = TreeView1.SelectedNode.Nodes.Add(w_frm1.Tag)
        TreeView1.SelectedNode = s
        TreeView1.Select()

        '' scrivo la directory in registry
        regKey.SetValue("Filepath", TreeView1.SelectedNode.FullPath)
    End Sub


#End Region

#Region "Eventi scelta directory"

    ''' <summary>
    ''' One handler serves both buttons, told apart by the sender's Name. SpecialFolder.Personal is
    ''' the user's Documents folder. The tree is rebuilt from that folder's drive and walked down as
    ''' in Load.
    ''' </summary>
    Private Sub btDesktop_Documenti(sender As Object, e As EventArgs) Handles btDocumenti.Click, btDesktop.Click
        Dim path As String = ""
        ' sender is typed Object, so .name is resolved late, at run time.
        If sender.name = btDesktop.Name Then
            path = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If
        If sender.name = btDocumenti.Name Then
            path = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If
        ' For example, "C:\Users\me\Desktop" splits into "C:", "Users", "me" and "Desktop"; "C:"
        ' becomes the root and the other parts are walked.
        Dim arr() As String = Split(Replace(Replace(path, "/", "\"), "\\", "\"), "\")
        cbDriver.Text = arr(0).ToString + "\"

        ' Populate the TreeView with the DriveInfo data.
        TreeView1.Nodes.Clear()

        Dim root As New TreeNode(arr(0) + "\", 1, 1)
        TreeView1.Nodes.Add(root)
        FillChildNodes(root)

        TreeView1.Nodes(0).Expand()


        Dim selectedNode As New TreeNode
        Dim wparent As Object = TreeView1
        Dim x As Integer = 0
        For i = 1 To arr.Length - 1
            wparent = wparent.Nodes(x)
            TreeView1.SelectedNode = GetNode(arr(i), wparent.Nodes)
            If TreeView1.SelectedNode Is Nothing Then Exit For
            TreeView1.Select()
            ' Unlike the walk in Load, every level is expanded, the final folder included, so its
            ' subfolders are already listed and ready to pick.
            wparent.Nodes(TreeView1.SelectedNode.Index).Expand()
            x = TreeView1.SelectedNode.Index


        Next
    End Sub

#End Region

#Region "Salvataggio"

    ''' <summary>
    ''' Save: cleans the target folder, derives the conversion flag, runs the branch for the
    ''' selected format, sets Tag and closes the form. A failed conversion or adaptation step closes
    ''' the form with Tag "OFF" before anything is written.
    ''' </summary>
    Private Sub btSalva_Click(sender As Object, e As EventArgs) Handles btSalva.Click
        Dim wfoldername As String = ""
        ' ftpTemp with a trailing separator. Only the format 6 writers and the zip step use ftpp,
        ' which is built from it.
        Dim zipfoldername As String = ftpTemp & "\"
        Dim ftpp As String

        If TreeView1.SelectedNode Is Nothing Then Exit Sub

        ' Target folder with "/" turned into "\", doubled separators collapsed and a trailing "\"
        ' added, e.g. "D:\Music\Dog\", so the writers and the zip name can append file names
        ' directly.
        wpath = Replace(Replace(TreeView1.SelectedNode.FullPath, "/", "\"), "\\", "\") + "\"

        Me.Cursor = Cursors.WaitCursor

        ' Files with known receiver-settings names are deleted first, so files left from an
        ' earlier save, in this format or another, do not mix with the new ones. Names are
        ' lower-cased before testing, so "Satellites.XML" also matches. Other files are left
        ' alone.
        If System.IO.Directory.Exists(wpath) Then
            Dim dir As New System.IO.DirectoryInfo(wpath)
            Dim fileList() As System.IO.FileInfo = dir.GetFiles
            For Each file As System.IO.FileInfo In fileList
                Dim wname As String = file.Name.ToLower
                If wname = "satellites.xml" _
                    OrElse wname.StartsWith("lamedb") _
                    OrElse wname.StartsWith("whitelist") _
                    OrElse wname.StartsWith("blacklist") _
                    OrElse wname.StartsWith("userbouquet.") _
                    OrElse wname.StartsWith("services.") _
                    OrElse wname.StartsWith("bouquets.") _
                    OrElse wname.StartsWith("ubouquets.") _
                    OrElse wname.StartsWith("bouquets.") _
                    OrElse wname.StartsWith("antenna_list.") _
                    OrElse wname.StartsWith("dvbs.") _
                    OrElse wname.StartsWith("dvbta.") _
                    OrElse wname.StartsWith("all_channel.") _
                    OrElse wname.StartsWith("sat.") _
                    OrElse wname.StartsWith("tv_prog.") _
                    OrElse wname.StartsWith("radio_prog.") _
                    OrElse wname.StartsWith("tv_fav.") _
                    OrElse wname.StartsWith("radio_fav.") _
                    OrElse wname.StartsWith("hdtv") _
                    OrElse wname.StartsWith("group.xml") Then
                    file.Delete()
                End If
            Next

        End If
        ' -1 means no conversion. A flag is set only when the current format differs from the
        ' target index and the pair is listed. Targets 1 and 2 share a flag, as do 4 and 5,
        ' matching the shared branches below. Example: current 0 with target 3 gives 4, which the
        ' index-3 branch passes to Conversione_AZ; current 4 with target 5 is not listed and stays
        ' -1.
        w_flag_Conversione = -1
        If s_Setting_Corrente <> cbSettings.SelectedIndex Then
            '' conversioni Az
            If s_Setting_Corrente = 3 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 1
            If s_Setting_Corrente = 3 And cbSettings.SelectedIndex = 1 Then _
                w_flag_Conversione = 2
            If s_Setting_Corrente = 3 And cbSettings.SelectedIndex = 2 Then _
                w_flag_Conversione = 2
            If s_Setting_Corrente = 3 And cbSettings.SelectedIndex = 4 Then _
                w_flag_Conversione = 10
            If s_Setting_Corrente = 3 And cbSettings.SelectedIndex = 6 Then _
                w_flag_Conversione = 22
            If s_Setting_Corrente = 3 And cbSettings.SelectedIndex = 5 Then _
                w_flag_Conversione = 10
            If s_Setting_Corrente = 0 And cbSettings.SelectedIndex = 1 Then _
                w_flag_Conversione = 3
            If s_Setting_Corrente = 0 And cbSettings.SelectedIndex = 2 Then _
                w_flag_Conversione = 3
            If s_Setting_Corrente = 0 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 4
            If s_Setting_Corrente = 0 And cbSettings.SelectedIndex = 4 Then _
                w_flag_Conversione = 11
            If s_Setting_Corrente = 0 And cbSettings.SelectedIndex = 6 Then _
                w_flag_Conversione = 23
            If s_Setting_Corrente = 0 And cbSettings.SelectedIndex = 5 Then _
                w_flag_Conversione = 11

            If s_Setting_Corrente = 1 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 5
            If s_Setting_Corrente = 1 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 6
            If s_Setting_Corrente = 1 And cbSettings.SelectedIndex = 4 Then _
                w_flag_Conversione = 12
            If s_Setting_Corrente = 1 And cbSettings.SelectedIndex = 6 Then _
                w_flag_Conversione = 24
            If s_Setting_Corrente = 1 And cbSettings.SelectedIndex = 5 Then _
                w_flag_Conversione = 12

            If s_Setting_Corrente = 2 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 5
            If s_Setting_Corrente = 2 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 6
            If s_Setting_Corrente = 2 And cbSettings.SelectedIndex = 4 Then _
                w_flag_Conversione = 12
            If s_Setting_Corrente = 2 And cbSettings.SelectedIndex = 6 Then _
                w_flag_Conversione = 24
            If s_Setting_Corrente = 2 And cbSettings.SelectedIndex = 5 Then _
                w_flag_Conversione = 12

            ' Current value 99 has its own row, giving 7, 8, 9, 14 and 25 for the targets.
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 7
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 1 Then _
                w_flag_Conversione = 8
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 2 Then _
                w_flag_Conversione = 8
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 9
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 4 Then _
                w_flag_Conversione = 14
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 6 Then _
            w_flag_Conversione = 25
            If s_Setting_Corrente = 99 And cbSettings.SelectedIndex = 5 Then _
                w_flag_Conversione = 14

            If s_Setting_Corrente = 4 And cbSettings.SelectedIndex = 1 Then _
                w_flag_Conversione = 15
            If s_Setting_Corrente = 4 And cbSettings.SelectedIndex = 2 Then _
                w_flag_Conversione = 15
            If s_Setting_Corrente = 4 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 16
            If s_Setting_Corrente = 4 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 17
            If s_Setting_Corrente = 4 And cbSettings.SelectedIndex = 6 Then _
                w_flag_Conversione = 26

            If s_Setting_Corrente = 6 And cbSettings.SelectedIndex = 1 Then _
                w_flag_Conversione = 18
            If s_Setting_Corrente = 6 And cbSettings.SelectedIndex = 2 Then _
                w_flag_Conversione = 18
            If s_Setting_Corrente = 6 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 19

            If s_Setting_Corrente = 6 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 20
            If s_Setting_Corrente = 6 And cbSettings.SelectedIndex = 4 Then _
                w_flag_Conversione = 21
            If s_Setting_Corrente = 6 And cbSettings.SelectedIndex = 5 Then _
                w_flag_Conversione = 21

            If s_Setting_Corrente = 5 And cbSettings.SelectedIndex = 1 Then _
                w_flag_Conversione = 15
            If s_Setting_Corrente = 5 And cbSettings.SelectedIndex = 2 Then _
                w_flag_Conversione = 15
            If s_Setting_Corrente = 5 And cbSettings.SelectedIndex = 0 Then _
                w_flag_Conversione = 16
            If s_Setting_Corrente = 5 And cbSettings.SelectedIndex = 3 Then _
                w_flag_Conversione = 17
            If s_Setting_Corrente = 5 And cbSettings.SelectedIndex = 6 Then _
                w_flag_Conversione = 26


        End If

        ' Format 6 output is assembled in ftpTemp\gifly\ and then zipped into wpath. The old
        ' hdtv folder and group.xml are removed first so the archive holds only this save.
        ' CreateDirectory also creates any missing parent folders. Other formats write straight
        ' into wpath.
        If s_Setting_Corrente = 6 Or w_flag_Conversione = 22 Or w_flag_Conversione = 23 _
         Or w_flag_Conversione = 24 Or w_flag_Conversione = 25 Or w_flag_Conversione = 26 Then
            ' Example: with ftpTemp "C:\Temp", ftpp becomes "C:\Temp\gifly\".
            ftpp = zipfoldername + "gifly\"
            If System.IO.Directory.Exists(ftpp) Then
                ' The recursive delete removes the hdtv folder together with its contents.
                System.IO.Directory.Delete(ftpp + "\hdtv", True)
                System.IO.File.Delete(ftpp + "\group.xml")
            End If
            System.IO.Directory.CreateDirectory(ftpp + "\hdtv\TransUsing")
        Else
            ftpp = zipfoldername
        End If

        ' Both buttons are disabled while the save runs, because the DoEvents calls below let
        ' clicks through between steps.
        btSalva.Enabled = False
        btChiudi.Enabled = False

        ' Maximum 6 is the optional conversion step plus five writers. Conversion runs only for
        ' flag 1 or when flag_compare or flag_import is set; flags 5, 7, 16 and 19, which the
        ' table also gives for this target, go straight to the writers.
        If cbSettings.SelectedIndex = 0 Then
            ProgressBar1.Maximum = 6
            If w_flag_Conversione = 1 Or flag_compare = True Or flag_import = True Then
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "conversion"
                ' Pausing and pumping messages lets the progress bar and label repaint before the
                ' next write blocks the UI thread.
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                ' On a False return nothing is written: the cursor is reset, Tag becomes "OFF" and
                ' the form closes.
                If AdeguaConversione_Az_E2() = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    ' Under Mono only closing re-enables the windows that ShowDialog disabled; a Dispose
                    ' alone leaves them disabled.
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteSatellitesXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteSatellitesXML(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteLameDB"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteLameDB("V4", wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteBouquets"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteBouquets(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteBlacklist"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteBlacklist(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteWhitelist"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteWhitelist(wpath)
        End If

        ' Maximum 5 is the optional conversion step plus four writers. Flags 2, 3, 8, 15 and 18
        ' cover every pair the table gives for targets 1 and 2. Of these writers, only
        ' WriteServicesXML also receives the flag.
        If cbSettings.SelectedIndex = 1 Or cbSettings.SelectedIndex = 2 Then
            ProgressBar1.Maximum = 5
            If w_flag_Conversione = 2 Or w_flag_Conversione = 3 Or w_flag_Conversione = 8 _
            Or w_flag_Conversione = 15 Or w_flag_Conversione = 18 Or flag_compare = True Or flag_import = True Then
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "conversion"
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                If AdeguaConversione_NT() = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteSatellitesXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteSatellitesXML(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteServicesXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteServicesXML(wpath, w_flag_Conversione)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteUBouquetsXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteUBouquetsXML(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteBouquetsXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteBouquetsXML(wpath)

        End If


        ' Maximum 5 is one preparation step, either conversion or adaptation, one of which always
        ' runs, plus four writers. version_firmware_az is reset to 0 before either step.
        If cbSettings.SelectedIndex = 3 Then
            ProgressBar1.Maximum = 5
            version_firmware_az = 0
            If w_flag_Conversione = 4 Or w_flag_Conversione = 6 Or w_flag_Conversione = 9 _
                Or w_flag_Conversione = 17 Or w_flag_Conversione = 20 Or flag_compare = True Or flag_import = True Then


                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "Conversion"
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                If Conversione_AZ(w_flag_Conversione) = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "Adapt"
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                If AdeguaTabelle_Az() = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteDVBS"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteDVBS(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteDVBTa"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteDVBTa(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteANTENNA_LIST"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteANTENNA_LIST(wpath)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteALL_CHANNEL"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteALL_CHANNEL(wpath)
        End If

        ' Maximum 8 is the optional conversion, the adaptation that always runs, and six writers.
        ' Each writer receives the selected index, so the writers can tell target 4 from target 5.
        If cbSettings.SelectedIndex = 4 Or cbSettings.SelectedIndex = 5 Then
            ProgressBar1.Maximum = 8
            If w_flag_Conversione = 10 Or w_flag_Conversione = 11 Or w_flag_Conversione = 12 _
                Or w_flag_Conversione = 14 Or w_flag_Conversione = 21 Or flag_compare = True Or flag_import = True Then

                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "Conversion"
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                If Conversione_SP(w_flag_Conversione) = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Increment(1)
            lblinfo.Text = "Adapt"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            If AdeguaTabelle_SP() = False Then
                Me.Cursor = Cursors.Default
                Tag = "OFF"
                Me.Close()
                Me.Dispose()
                Exit Sub
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteSatXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteSatXML(wpath, cbSettings.SelectedIndex)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteSat_t_XML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteSat_T_XML(wpath, cbSettings.SelectedIndex)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteTVProgXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteTVProgXML(wpath, cbSettings.SelectedIndex)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteRadioProgXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteRadioProgXML(wpath, cbSettings.SelectedIndex)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteTVFavXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteTVFavXML(wpath, cbSettings.SelectedIndex)
            ProgressBar1.Increment(1)
            lblinfo.Text = "WriteRadioFavXML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            WriteRadioFavXML(wpath, cbSettings.SelectedIndex)

        End If
        ' Maximum 6 is one preparation step plus five writers; on the conversion path
        ' AdeguaTabelle_GI runs right after Conversione_GI without a progress step of its own.
        ' These writers target ftpp, not wpath, and the result is zipped into wpath.
        If cbSettings.SelectedIndex = 6 Then
            ProgressBar1.Maximum = 6

            If w_flag_Conversione = 22 Or w_flag_Conversione = 23 _
             Or w_flag_Conversione = 24 Or w_flag_Conversione = 25 _
             Or w_flag_Conversione = 26 Or flag_compare = True Or flag_import = True Then
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "Conversion"
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                If Conversione_GI(w_flag_Conversione) = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                If AdeguaTabelle_GI() = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If

                ' If the user agrees, a backup .sd archive is chosen and only dtv_settings.xml and
                ' S2_settings.xml are extracted from it into ftpp, overwriting existing copies, so
                ' they are zipped along with the new files.
                frmMessaggio.Testo = msg058
                frmMessaggio.Tipo = "Input"
                frmMessaggio.Icona = 2
                frmMessaggio.ShowDialog()

                If frmMessaggio.Risposta = True Then
                    Dim ofdFilePath As OpenFileDialog = New OpenFileDialog()
                    ofdFilePath.Filter = "Backup file|*.sd"
                    ofdFilePath.Title = "Select a backup File"
                    If ofdFilePath.ShowDialog() = DialogResult.OK Then

                        Try
                            Using zip As ZipFile = ZipFile.Read(ofdFilePath.FileName())
                                Dim e1 As ZipEntry
                                For Each e1 In zip
                                    If e1.FileName = "dtv_settings.xml" Or e1.FileName = "S2_settings.xml" Then
                                        e1.Extract(ftpp, ExtractExistingFileAction.OverwriteSilently)
                                    End If
                                Next
                            End Using

                        Catch exc1 As Exception
                            ' On an unreadable archive the message is shown and the handler
                            ' returns before any writing or zipping.
                            MessageBox.Show(String.Format("There's been a problem extracting that zip file.  {0}", exc1.Message), "Error Extracting", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End Try
                    End If
                Else
                    ' When declined, copies of these two files left in ftpp by an earlier save are
                    ' removed so they do not end up in the archive; File.Delete raises no error
                    ' when a file is absent.
                    System.IO.File.Delete(ftpp + "\dtv_settings.xml")
                    System.IO.File.Delete(ftpp + "\S2_settings.xml")
                End If

            Else
                ' Without a conversion, only the adaptation runs before the writers.
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Increment(1)
                lblinfo.Text = "Adapt"
                System.Threading.Thread.Sleep(200)
                Application.DoEvents()
                If AdeguaTabelle_GI() = False Then
                    Me.Cursor = Cursors.Default
                    Tag = "OFF"
                    Me.Close()
                    Me.Dispose()
                    Exit Sub
                End If
            End If

            ProgressBar1.Increment(1)
            lblinfo.Text = "Write_goup_XML"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            Write_group_XML(ftpp)
            ProgressBar1.Increment(1)
            lblinfo.Text = "Write_SATEINFO"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            Write_SATEINFO(ftpp)
            ProgressBar1.Increment(1)
            lblinfo.Text = "Write_ANTENNACONFIG"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            Write_ANTENNACONFIG(ftpp)
            ProgressBar1.Increment(1)
            lblinfo.Text = "Write_Trasponder"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            Write_Trasponder(ftpp)
            ProgressBar1.Increment(1)
            lblinfo.Text = "Write_Program"
            System.Threading.Thread.Sleep(200)
            Application.DoEvents()
            Write_Program(ftpp)

            '''' salvo tutto 

            Try
                ' AddDirectory puts ftpp's contents at the archive root. The name carries a
                ' yyyyMMddHHmmss stamp, year to second on a 24-hour clock, so saves made in
                ' different seconds get separate files. A zip error is only shown; the form still
                ' closes with Tag "ON" below.
                Using zip1 As ZipFile = New ZipFile()
                    zip1.AddDirectory(ftpp)
                    zip1.Save(wpath + "dogsettings_" + Format(Now(), "yyyyMMddHHmmss") + ".sd")
                End Using

            Catch exc1 As Exception
                MessageBox.Show(String.Format("Exception while zipping: {0}", exc1.Message))

            End Try

        End If
        ' Completion path: Tag "ON" marks a finished save, while every early return above sets
        ' "OFF" instead.
        Me.Cursor = Cursors.Default
        Tag = "ON"
        Me.Close()
        Me.Dispose()
        Exit Sub
    End Sub

#End Region

    ''' <summary>
    ''' Closes without saving, with Tag "OFF" as on a failure.
    ''' </summary>
    Private Sub btChiudi_Click(sender As Object, e As EventArgs) Handles btChiudi.Click
        Tag = "OFF"
        Me.Close()
        Me.Dispose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Order matters: regKey is opened before InitializeComponent because Load and the folder
    ''' handlers use it; ImpostaLingua runs after InitializeComponent because it sets control texts;
    ''' ValueMember and DisplayMember are set before DataSource, and SelectedIndex is set only after
    ''' binding.
    ''' </summary>
    Public Sub New()
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("DogSettings", True)
        ' This call is required by the designer.
        InitializeComponent()
        ControlBox = False
        Call ImpostaLingua()
        cbSettings.ValueMember = "CodSistema"
        cbSettings.DisplayMember = "DesSistema"
        cbSettings.DataSource = tbTipoSistema

        Dim regKey_Default As Microsoft.Win32.RegistryKey
        ' The "Default" value names a subkey of regKey, and that subkey's "CodSettings" value
        ' gives the starting format index.
        regKey_Default = regKey.OpenSubKey(regKey.GetValue("Default").ToString)
        ' A c_settings of 0 falls back to the registry, so index 0 can come only from the
        ' registry, never from c_settings.
        If c_settings = 0 Then
            cbSettings.SelectedIndex = regKey_Default.GetValue("CodSettings")
        Else
            cbSettings.SelectedIndex = c_settings
        End If

    End Sub

    ''' <summary>
    ''' Looks up each control's text by key for s_Lingua through CercaTraduzione; with s_Lingua
    ''' empty, the designer texts stay.
    ''' </summary>
    Sub ImpostaLingua()
        If s_Lingua = "" Then Exit Sub
        btSalva.Text = CercaTraduzione("Salva", s_Lingua)
        btChiudi.Text = CercaTraduzione("Chiudi", s_Lingua)
        btDesktop.Text = CercaTraduzione("Desktop", s_Lingua)
        btDocumenti.Text = CercaTraduzione("Documenti", s_Lingua)
        CreaCartellaToolStripMenuItem.Text = CercaTraduzione("CreaCartella", s_Lingua)
        lblHeader.Text = CercaTraduzione("SalvaFile", s_Lingua)

    End Sub


End Class
