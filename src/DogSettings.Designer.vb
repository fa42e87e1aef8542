Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.XPath
Imports Microsoft.Win32
Imports System.ComponentModel
Imports BrightIdeasSoftware

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DogSettings
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents lblType As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbTipo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblSatellite As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cbSatellite As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblTotali As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTotCanaliTV As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTotCanaliAudio As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTotaliLista As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTotCanaliSat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents lblListaPreferiti As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusStrip3 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblTotBouquet As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbltotCanaliPreferiti As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents lblCanaliListaPreferiti As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btApri As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalva As System.Windows.Forms.ToolStripButton
    Friend WithEvents btDaDecoder As System.Windows.Forms.ToolStripButton
    Friend WithEvents btADecoder As System.Windows.Forms.ToolStripButton
    Friend WithEvents btConfigSat As System.Windows.Forms.ToolStripButton
    Friend WithEvents btConfigura As System.Windows.Forms.ToolStripButton
    Friend WithEvents btInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCompare As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InserisciCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaSatellite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BloccaparentalCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONBloccaParentalCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFTBloccaParentalCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoDVBCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONNoDVBCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFNoDVBCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NascondiCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONNascondiCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFNascondiCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoPMTCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONNoPMTCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFNoPMTCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CercaCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeaderFormatStyle1 As BrightIdeasSoftware.HeaderFormatStyle
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InserisciBouquet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaBouquet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaBouquet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InserisciMarkerPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaCanalePreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaCanale_da_preferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaCanalePreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopiaCanalePreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TagliaCanalePreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncollaCanalePreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BloccaParentalPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONBloccaParentalPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFBloccaParentalPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoDVBPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONNoDVBPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFNoDVBPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NascondiPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONNascondiPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFNascondiPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoPMTPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONNoPMTPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFNoPMTPreferiti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents olvCanali As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn4 As OLVColumn
    Friend WithEvents OlvColumn9 As OLVColumn
    Friend WithEvents OlvColumn7 As OLVColumn
    Friend WithEvents OlvColumn8 As OLVColumn
    Friend WithEvents OlvColumn10 As OLVColumn
    Friend WithEvents olvBouquet As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn2 As OLVColumn
    Friend WithEvents olvCanaliPreferiti As BrightIdeasSoftware.FastObjectListView
    Friend WithEvents OlvColumn3 As OLVColumn
    Friend WithEvents OlvColumn6 As OLVColumn
    Friend WithEvents OlvColumn5 As OLVColumn
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btSelectRadio As System.Windows.Forms.ToolStripButton
    Friend WithEvents btselectTV As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTotCanaliDati As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents btCercaDietro As System.Windows.Forms.ToolStripButton
    Friend WithEvents btCercaAvanti As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCerca As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btChiudiCerca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents btFiltra As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtFiltro As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btChiudiFiltro As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents Control As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblInfoSettings As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CriptatoCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HDCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONCriptatoCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFCriptatoCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONHDCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFHDCanale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HDCanalePreferito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONHDCanalePreferito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFHDCanalePreferito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CriptatoCanalePreferito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ONCriptatoCanalePreferito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OFFCriptatoCanalePreferito As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OlvColumn1 As OLVColumn
    Friend WithEvents OlvColumn11 As OLVColumn
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsportaBouquet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaBouquet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportaDati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

    Private idrowToPos As Integer
    Private flag_canali_pref_Taglia As Boolean
    Private flag_canali_pref_copia As Boolean
    Private wTypeBouquet As Integer
    Private NewBouquetName As String
    Private oldpos As Integer
    Private id_channel_st As Integer
    Private q_Canali As Object
    Private q_CanaliPreferiti As Object
    Private SerachRow As Integer
    Private wTutti As String
    Private regKey As RegistryKey

End Class
