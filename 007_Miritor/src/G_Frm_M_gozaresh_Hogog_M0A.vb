' Declares a Windows form class with its constructor, disposal logic, three menu item fields and a
' set of state fields (strings, integers, doubles, decimals, flags, DataTables and a DataSet1
' instance) held for the lifetime of each form instance. The Public fields can be set or read from
' outside the class, while the Dim fields stay private to the class's own members. Disposal
' releases the components container before handing off to the base form.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports CrystalDecisions.Windows.Forms
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent runs first, so the form is built before any caller can touch it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees MyBase.Dispose still runs even if disposing the components
        ' container throws.
        Try
            ' The components container is released only on an explicit Dispose (disposing True),
            ' and the Nothing check skips it when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these menu items through Handles clauses, and Friend
    ''' keeps them visible across the assembly.
    ''' </summary>
    Friend WithEvents یکپرسنلکارکناندائمیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents همهپرسنلفرمت2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یکپرسنلA5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These six Public strings start as Nothing, whereas salGabli and mahGabl below are given
    ''' initial values.
    ''' </summary>
    Public mah, sal, date_shoro, date_payan, date_shoro_m, date_payan_m As String
    Dim code_estakhdam As Int32
    Dim column_karkard_moaser As String
    Public olaviat_hokm As Int32
    Dim karkard_addi_rooz As Int32
    Dim karkard_morakhasi As Int32
    Public karkard_moaser As Double
    Dim saat_roz As Double = 0
    Dim sum_mazaya As Double
    Dim sum_mablag_maliat_gamli As Double
    Dim mogarrymahaval As Double
    Dim mogarrymahaval_gabl As Double
    Dim maliat_masmol As Double
    Dim maliat_masmol_asli As Double
    Dim mablag_maliat As Double
    Dim moavage_maliat As Double
    Dim bime_mashmol_baznashastagi As Double
    Dim bime_mashmol_baznashastagiAsli As Double
    Dim maliat_masmolFormul As String
    Dim maliat_masmolMohasebe As String
    Dim bime_mashmol_baznashastagiFormul As String
    Dim bime_mashmol_baznashastagiMohasebe As String
    Dim mablag_maliatFormul As String
    Dim mablag_maliatMohasebe As String
    Dim bime_masmol As Double
    Dim bime_masmolAsli As Double
    Dim bime_masmolFormul As String
    Dim bime_masmolMahsol As String
    Dim sum_kosorat As Double
    Dim sum_tahodat As Double
    Public salGabli As String = ""
    Public mahGabl As String = ""
    Public code_estakhdamGabli As Int32 = 0
    ''' <summary>
    ''' Created at construction, so these tables are never Nothing unless a member reassigns them.
    ''' </summary>
    Dim dt_HM As New DataTable
    Dim dt_HKT As New DataTable
    ''' <summary>
    ''' This flag starts True, while every other Boolean field here starts False.
    ''' </summary>
    Public TestHogogPaye As Boolean = True
    Public mohasebe_hogog As Boolean
    Dim chappayankarvakarayijodaa As Boolean
    Dim NameMazaya, NameKoSorat, NameTaahodat As String
    Dim karkard_moaserAliAli As Double
    Public test_karkart_moaser_ba_tagvim As Boolean
    Dim gaybat As Double
    Dim mablag_azafekari As Double
    Dim maliayat_azafekari As Double
    Dim mablamaliat10 As Double
    Public mohasebe_moavage As Boolean = False
    Dim Cosahme_karfarma, Cosahme_bikari, Cosahme_bime_shode As Int32
    Dim Cosahme_karfarma1, Cosahme_bime_shode1 As Int32
    Dim bimmashom As Double = 0
    Dim MablagBimesahme_karfarma As Double
    Dim MablagBimeCosahme_bikari As Double
    Dim MablagBimeCosahme_bime_shode As Double
    Public khalese_pardakhti As Double
    Dim test_mashmole_bime As Boolean
    Dim test_bime_baznashashtagi As Boolean
    Dim dt_abartat_sharti As New DataTable
    Public test_koli_abartat_sharti As String
    Public test_hadagal_hadaksar_mabalg_mashmol_bime As Boolean
    Dim NoeMafiatBimeTakmili, NoeMafiatBimeomr As Int32

    Dim DastMozdeRozane As Int32
    Dim DastMozdeMahane As Int32
    Dim DastMozdeRozaneFormol, DastMozdeRozaneMohasebe As String
    Dim DastMozdeRozaneAsli As Decimal
    Dim DastMozdeRozaneAsliFormol, DastMozdeRozaneAsliMohasebe As String
    Dim MabBimeTakmiliSahmkarfarma, MabBimeTakmiliSahmkarkar, MabBimeOmrSahmkarfarma, MabBimeOmrSahmkarkar As Int32

    ''' <summary>
    ''' The Double literal 0.0 converts to a Decimal zero, the same as Decimal's default.
    ''' </summary>
    Dim pasandazDehyari As Decimal = 0.0
    Dim MablagEidiDehyari As Decimal = 0.0
    Public dtMohasebe As New DataTable
    ''' <summary>
    ''' Each form instance gets its own DataSet1, so separate forms share no data through it.
    ''' </summary>
    Dim dshame As New DataSet1

End Class
