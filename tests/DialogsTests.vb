Imports System.Windows.Forms
Imports System.Xml

' The satellite dialogs of formats 3 to 6 and the GI Fly channel editor, driven the way the user
' drives them: the dialog is shown over the loaded tables, a value is changed and Salva clicked,
' then the format's own writer saves and the written file is checked.
Public Class DialogsTests

    Private Shared Function Dati(ByVal cartella As String) As String
        ' The path ends in a separator; the AzBox test trims it off again before use.
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "dlg", cartella) & Path.DirectorySeparatorChar
    End Function

    Public Sub New()
        ' xUnit builds the class for each test, so the main window exists before every dialog is
        ' created.
        StartTests.MainWindow()
    End Sub

    <Fact>
    Public Sub SatelliteSP_ChangedLnbIsInTheWrittenSatXml()
        ReadSatXML(Dati("spark"))
        ' The reader fills w_tb_spSatellite. The dialog edits the tb_ copy, which is copied back
        ' before WriteSatXML is called with format 4.
        tb_spSatellite = New List(Of sp_Satellite)(w_tb_spSatellite)
        Using f As New frmSatelliteSP
            f.Show()
            f.FastObjectListView1.SelectedIndex = 1
            Assert.Equal("USALS", f.cbMotor.Text)
            ' Row 1 is Astra 19.2E, whose motor shows as USALS. LNB value 13 is what the file
            ' gives back below as KU(10750).
            f.cbLNB.SelectedValue = 13
            f.btSalva.PerformClick()
        End Using

        w_tb_spSatellite = New List(Of sp_Satellite)(tb_spSatellite)
        Dim cartella = FilesTests.CartellaVuota()
        WriteSatXML(cartella, 4)
        Dim doc As New XmlDocument
        doc.Load(Path.Combine(cartella, "sat.xml"))
        Dim astra = doc.SelectSingleNode("//sat[@name='Astra 19.2E']")
        Assert.Equal("KU(10750)", astra.Attributes("lnb").Value)
        Assert.Equal("USALS", astra.Attributes("motor").Value)
        ' Hot Bird was not edited, so its type and universal LNB show that the other rows are
        ' written unchanged.
        Assert.Equal("S2", doc.SelectSingleNode("//sat[@name='Hot Bird 13E']").Attributes("sat_type").Value)
        Assert.Equal("Uni.(9750/10600)", doc.SelectSingleNode("//sat[@name='Hot Bird 13E']").Attributes("lnb").Value)
    End Sub

    <Fact>
    Public Sub SatelliteAZ_ChangedLnbIsInTheWrittenAntennaList()
        ' The AzBox readers are given the folder without its trailing separator.
        Dim az = Dati("azbox").TrimEnd(Path.DirectorySeparatorChar)
        ReadDVBS(az)
        ReadANTENNA_LIST(az)
        ' All three tables are copied, because the dialog reads the satellites, their multiplexes
        ' and the antennas together.
        tb_network_st = New List(Of network_st)(w_tb_network_st)
        tb_multiplex_st = New List(Of multiplex_st)(w_tb_multiplex_st)
        tb_antenna_st = New List(Of antenna_st)(w_tb_antenna_st)
        Using f As New frmSatelliteAZ
            f.Show()
            f.FastObjectListView1.SelectedIndex = 1
            Assert.Equal("USALS", f.cbMotor.Text)
            Assert.Equal(1, f.FastObjectListView2.Items.Count)
            ' LNB type 0, frequency 10750 and DiSEqC 3 are the three values read back from the
            ' second antenna record below.
            f.cbTipoLNB.SelectedValue = 0
            f.txtFreqLNB.Text = "10750"
            f.cbDiseqc.SelectedValue = 3
            f.btSalva.PerformClick()
        End Using

        w_tb_antenna_st = New List(Of antenna_st)(tb_antenna_st)
        Dim cartella = FilesTests.CartellaVuota()
        WriteANTENNA_LIST(cartella)
        Dim b = File.ReadAllBytes(Path.Combine(cartella, "antenna_list.dat"))
        ' The 36-byte header, then 32 bytes per antenna: type at 8, frequency at 12, DiSEqC at 19.
        Dim astra = 36 + 32
        ' Offset 68 is the second record, the row selected in the dialog. Its 16-bit values at 0
        ' and 20 are both 2.
        Assert.Equal(2, BitConverter.ToInt16(b, astra))
        Assert.Equal(0, BitConverter.ToUInt16(b, astra + 8))
        Assert.Equal(10750UI, BitConverter.ToUInt32(b, astra + 12))
        Assert.Equal(3, b(astra + 19))
        Assert.Equal(2, BitConverter.ToInt16(b, astra + 20))
        ' The first record's type, at 36 + 8, stays 1, so only the edited antenna changed.
        Assert.Equal(1, BitConverter.ToUInt16(b, 36 + 8))
    End Sub

    <Fact>
    Public Sub SatelliteGI_ChangedLnbIsInTheWrittenAntennaConfig()
        ' The shared w_ lists are emptied first, so they hold only this folder's rows.
        w_tb_gi_SateInfo.Clear()
        w_tb_gi_Trasponder.Clear()
        Read_SATEINFO(Dati("gifly"))
        Read_ANTENNACONFIG(Dati("gifly"))
        tb_gi_SateInfo = New List(Of gi_SateInfo)(w_tb_gi_SateInfo)
        tb_gi_AntennaConfig = New List(Of gi_AntennaConfig)(w_tb_gi_AntennaConfig)
        tb_gi_Trasponder = New List(Of gi_Trasponder)(w_tb_gi_Trasponder)
        Using f As New frmSatelliteGI
            f.Show()
            f.FastObjectListView1.SelectedIndex = 1
            Assert.Equal("USALS", f.cbMotor.Text)
            Assert.Equal(1, f.FastObjectListView2.Items.Count)
            f.cbK22.SelectedValue = 0
            f.txtLowFreq.Text = "10750"
            f.btSalva.PerformClick()
        End Using

        w_tb_gi_AntennaConfig = New List(Of gi_AntennaConfig)(tb_gi_AntennaConfig)
        Dim cartella = FilesTests.CartellaVuota()
        ' Write_ANTENNACONFIG writes under hdtv/TransUsing, and the folder is created before the
        ' call.
        Directory.CreateDirectory(Path.Combine(cartella, "hdtv", "TransUsing"))
        Write_ANTENNACONFIG(cartella)
        Dim righe = File.ReadAllLines(Path.Combine(cartella, "hdtv", "TransUsing", "AnntennaConfig.ini"))
        Assert.Contains("1=0,1,9750,10600,2,1,0,1,0,0,0,0,0", righe)
        Assert.Contains("2=1,1,10750,10600,0,1,0,2,0,2,0,0,0", righe)
    End Sub

    <Fact>
    Public Sub ModificaCanaleGI_NameAndAudioPidReachTheWrittenProgramDb()
        Dim gi = Dati("gifly")
        ' The group XML, the satellite info and program.db are read in this order before the
        ' tables are copied for the editor.
        Read_goup_XML(gi)
        Read_SATEINFO(gi)
        Read_PROGRAM(gi & "program.db")
        tabella2 = New List(Of Trasponder_Service)(w_tabella2)
        tabella3 = New List(Of Preferiti)(w_tabella3)
        tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(w_tb_DCIDBProgramNode_V_S)
        tb_ProgramDataBaseHeader = New List(Of ProgramDataBaseHeader)(w_tb_ProgramDataBaseHeader)

        ' frmInputCanaleGI is modal: a timer types the new pid into it and clicks its Salva.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each aperta As Form In Application.OpenForms
                                   Dim input = TryCast(aperta, frmInputCanaleGI)
                                   If input IsNot Nothing AndAlso input.Visible Then
                                       t.Stop()
                                       ' The pid is typed as hex without a prefix; the list shows
                                       ' it back as 0x01FF.
                                       input.txtPidAudio.Text = "1ff"
                                       input.btSalva.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        Using f As New frmModificaCanaleGI
            ' Tag 0 picks the channel in row 0 of tabella2, the row the assertions after Using
            ' check.
            f.Tag = 0
            f.Show()
            Assert.Equal({"0x028A,ita,4", "0x028B,eng,1"}, f.lstAudio.Items.Cast(Of String)().ToArray())
            Assert.Equal("0x0240,ita,1,0", f.lstTxt.Items(0))
            f.txtNomeCanale.Text = "Rai Uno"
            f.lstAudio.SelectedIndex = 0
            t.Start()
            ' OnDoubleClick is protected, so it is raised through reflection. The timer started
            ' just before answers the input dialog that the double-click opens.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lstAudio, {EventArgs.Empty})
            ' The pid is shown padded to four hex digits and the language in capitals, while the
            ' last field, 4, is kept.
            Assert.Equal("0x01FF,ITA,4", f.lstAudio.Items(0))
            f.btSalva.PerformClick()
        End Using
        Assert.Equal("Rai Uno", tabella2(0).NomeCanale)
        Assert.Equal(&H1FF, tabella2(0).APID)

        ' The save of a loaded GI Fly list: AdeguaTabelle_GI, then the program file.
        w_tabella2 = New List(Of Trasponder_Service)(tabella2)
        w_tabella3 = New List(Of Preferiti)(tabella3)
        w_tb_DCIDBProgramNode_V_S = New List(Of DCIDBProgramNode_V_S)(tb_DCIDBProgramNode_V_S)
        w_tb_ProgramDataBaseHeader = New List(Of ProgramDataBaseHeader)(tb_ProgramDataBaseHeader)
        ' The w_ copies come first, because AdeguaTabelle_GI and Write_Program work on them.
        ' Write_Program places program.db under hdtv, created beforehand.
        AdeguaTabelle_GI()
        Dim cartella = FilesTests.CartellaVuota()
        Directory.CreateDirectory(Path.Combine(cartella, "hdtv"))
        Write_Program(cartella)
        ' Reading the written file back replaces the w_ lists, so the assertions check what was
        ' saved.
        Read_PROGRAM(Path.Combine(cartella, "hdtv", "program.db"))
        Assert.Equal("Rai Uno", w_tabella2(0).NomeCanale)
        Assert.Equal(&H1FF, w_tabella2(0).APID)
        ' The pids are saved in decimal: 511 is 0x1FF and 651 is 0x28B.
        Assert.StartsWith("511;651;", w_tb_DCIDBProgramNode_V_S(0).audio_pid)
        Assert.StartsWith("ITA;eng;", w_tb_DCIDBProgramNode_V_S(0).iso_639_audio_language_code)
        ' The second channel keeps its name, so the edit reached only row 0.
        Assert.Equal("Rete 4", w_tabella2(1).NomeCanale)
    End Sub

End Class
