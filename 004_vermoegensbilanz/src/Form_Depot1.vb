Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Depot1
    Inherits System.Windows.Forms.Form

#Region "Variablen deklaration"

    ''' <summary>
    ''' Every control field here is Friend, so any code in the same assembly can read or replace it.
    ''' WithEvents makes the compiler wrap each field in a property, and assigning a new object
    ''' detaches the Handles-clause handlers from the old object and attaches them to the new one.
    ''' Assigning Nothing leaves them detached. These five fields hold DataGridViewTextBoxColumn
    ''' objects, which describe grid columns; the cell values themselves live in the rows of
    ''' whichever DataGridView the column is added to.
    ''' </summary>
    Friend WithEvents Stand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rendite As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GVRealisiert As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GVGesamt As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Panel_Summen and the Label fields after it only show text. A number shown in one of these
    ''' labels must be converted to a string first, and reading it back means parsing that string
    ''' again.
    ''' </summary>
    Friend WithEvents Panel_Summen As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl_gGVgesamt As System.Windows.Forms.Label
    Friend WithEvents lbl_gGVrealisiert As System.Windows.Forms.Label
    Friend WithEvents lbl_gGVProz As System.Windows.Forms.Label
    Friend WithEvents lbl_gStand As System.Windows.Forms.Label
    Friend WithEvents lbl_gGewinnVerlust As System.Windows.Forms.Label
    Friend WithEvents Lbl_gInvestiert As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelCash As System.Windows.Forms.Panel
    Friend WithEvents LabelGesamt As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelCash As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelAlles As System.Windows.Forms.Label
    Friend WithEvents but_AlteDaten As System.Windows.Forms.Button
    Friend WithEvents LabelAlteDaten As System.Windows.Forms.Label
    Friend WithEvents LabelGebHW As System.Windows.Forms.Label
    Friend WithEvents But_WP_Neu As System.Windows.Forms.Button
    Friend WithEvents but_Stops As System.Windows.Forms.Button
    ''' <summary>
    ''' A TabPage shows only while it sits in a TabControl's TabPages collection. Setting its
    ''' Visible property to False does not remove its tab header, so hiding a page's tab means
    ''' removing the page from that collection, and showing it again means re-adding it.
    ''' </summary>
    Friend WithEvents TabPageAuswertungen As System.Windows.Forms.TabPage
    ''' <summary>
    ''' ToolTipController1 comes from the DevExpress.Utils library, not from System.Windows.Forms,
    ''' so its properties and events follow that library rather than the standard ToolTip component.
    ''' </summary>
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    ''' <summary>
    ''' A ContextMenuStrip opens only for a control whose ContextMenuStrip property refers to it, or
    ''' when Show is called on it directly.
    ''' </summary>
    Friend WithEvents ContextMenuStrip_DGV_WP As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Clicking a ToolStripMenuItem raises its Click event. Because the field is WithEvents, a Sub
    ''' declared with Handles MI_Details.Click receives it, and the same holds for the TSMI_ items
    ''' and the other ToolStripMenuItem fields below.
    ''' </summary>
    Friend WithEvents MI_Details As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name this is a ToolStripSeparator, not a menu item, so it gives the user no
    ''' command to click. It only divides the entries of ContextMenuStrip_DGV_WP.
    ''' </summary>
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_Kauf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Verkauf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Ertrag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GattungNeuAnlegenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoeschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPageCashkonto As System.Windows.Forms.TabPage
    Friend WithEvents TabPageHB As System.Windows.Forms.TabPage
    Friend WithEvents WertpapierAusbuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' The ToolStripButton and ToolStripSeparator fields are ToolStripItem objects, not Control
    ''' objects, so they never appear in a Controls collection. They are reached through the Items
    ''' collection of the strip that holds them.
    ''' </summary>
    Friend WithEvents TSB_Depotdaten As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_WP_GV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Depotauswertung As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cashkonto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Homebanking As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Dokumente As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Internet As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPagePortfolioWahl As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A CheckedListBox keeps checked entries separate from the selected one. CheckedItems and
    ''' CheckedIndices list the ticked entries, while SelectedItem names only the highlighted row,
    ''' which may be unticked.
    ''' </summary>
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    ''' <summary>
    ''' RadioButton2 and rad_portfolio clear each other automatically only while they share the same
    ''' parent container. If they sit in different containers, both can be checked at once.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_portfolio As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TSB_DPPFWahl As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents but_ok As System.Windows.Forms.Button
    ''' <summary>
    ''' For these CheckBox fields, Checked returns True for both the Checked and the Indeterminate
    ''' state when ThreeState is enabled. Code that must tell those two states apart has to read
    ''' CheckState instead.
    ''' </summary>
    Friend WithEvents chk_Sonstige As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Festverz As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Aktien As System.Windows.Forms.CheckBox
    Friend WithEvents chk_GebErtr As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fonds As System.Windows.Forms.CheckBox
    Friend WithEvents TSMI_Depotuebertrag As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PanelAlteDaten As System.Windows.Forms.Panel
    Friend WithEvents But_ReportAktienliste As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chk_maxSteuerabzug As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_WP As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A DataGridViewColumn can belong to only one DataGridView at a time. Adding Column1 or
    ''' Column2 to a second grid throws an InvalidOperationException until the column is removed
    ''' from the first.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents but_abwaehlen As System.Windows.Forms.Button
    ''' <summary>
    ''' PanelControl2 is a DevExpress.XtraEditors.PanelControl, unlike the
    ''' System.Windows.Forms.Panel fields around it, so its borders and appearance are set through
    ''' that library's properties.
    ''' </summary>
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' DataGridView1 is the grid, and the twelve DataGridViewTextBoxColumn fields after it are
    ''' columns. When a DataSource is bound, each column takes its values from the data member named
    ''' in its DataPropertyName.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelUebsDepotliste As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents chk_AktienN As System.Windows.Forms.CheckBox
    Friend WithEvents chk_SonstigeN As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FondsN As System.Windows.Forms.CheckBox
    Friend WithEvents chk_festverzN As System.Windows.Forms.CheckBox
    Friend WithEvents but_KeineN As System.Windows.Forms.Button
    Friend WithEvents but_AlleN As System.Windows.Forms.Button
    Friend WithEvents TabPageKV As System.Windows.Forms.TabPage
    Friend WithEvents TSB_KV As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents labelAuslandsdepot As System.Windows.Forms.Label
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents but_VwzDetails As System.Windows.Forms.Button
    Friend WithEvents lbl_VerwendungText As System.Windows.Forms.Label
    ''' <summary>
    ''' comiVerwendung has SelectedIndex -1 and SelectedItem Nothing while no entry is chosen. Code
    ''' that reads its value must handle that case before using it.
    ''' </summary>
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents chk_Ertraege As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Kaufspesen As System.Windows.Forms.CheckBox
    Friend WithEvents chk_vVerkSpesen As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents but_ExcelExport As System.Windows.Forms.Button



    ''' <summary>
    ''' FormNr is an Int64 set to 9 when the form object is constructed. Because it is Private, only
    ''' code of this class can change it.
    ''' </summary>
    Private FormNr As Int64 = 9
    ''' <summary>
    ''' Start and boStart both begin as True but are separate fields, so changing one leaves the
    ''' other True. Boolean fields without an initializer, such as bListenLaden and boStops, start
    ''' as False.
    ''' </summary>
    Private Start As Boolean = True
    Private oDepot As class_Depot
    ''' <summary>
    ''' Result and AenderArt share the enum type M_Prog.eAenderArt, so one can be assigned or
    ''' compared to the other without conversion.
    ''' </summary>
    Private Result As M_Prog.eAenderArt
    ''' <summary>
    ''' An enum field without an initializer starts at the underlying value 0, whether or not the
    ''' enum defines a member with that value. The same holds for Absender.
    ''' </summary>
    Private AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' Guid is a structure, so these three fields are never Nothing. A test against Nothing cannot
    ''' tell whether one has been set.
    ''' </summary>
    Private ID_Vertrag As System.Guid
    Private ID_Vertragspartner As System.Guid
    Private GuidKonto As System.Guid
    Private oForm As Class_Fenster
    Private Absender As M_Prog.eAbsender
    ''' <summary>
    ''' A Byte holds only 0 to 255. Any value stored here from the combo box or the database must
    ''' stay in that range.
    ''' </summary>
    Private Byt_VertragseignerALT As Byte

    ''' <summary>
    ''' Both strings start as Nothing. The VB = operator treats Nothing and an empty string as
    ''' equal, but String.Equals and Is do not. Comparing these two therefore gives different
    ''' results depending on which form of comparison is used.
    ''' </summary>
    Private sKorrKontoALT As String
    Private sKorrKontoNeu As String

    ''' <summary>
    ''' The selection state is held across these fields together. A change to one (such as switching
    ''' between a single depot and a portfolio) leaves the others as they were unless they are reset
    ''' as well.
    ''' </summary>
    Private Tdepots_Fportfolios As Boolean
    ''' <summary>
    ''' PortfolioName, SDepotName and SDepotNameLang start as Nothing. Joining them with &amp;
    ''' treats Nothing as an empty string, but calling an instance member such as Length or Trim on
    ''' them throws a NullReferenceException until they are assigned.
    ''' </summary>
    Private PortfolioName As String
    ''' <summary>
    ''' Declared without a size, so the field is Nothing until an array is assigned. Reading Length,
    ''' calling UBound or looping with For Each fails until then.
    ''' </summary>
    Private Depots() As Guid
    Private SDepotName As String
    Private SDepotNameLang As String
    ''' <summary>
    ''' Unlike the child-window fields below, fPortfDepotWahl is typed as the concrete
    ''' Form_PortfDepotWahl, so its members can be used without a cast. It is Nothing until an
    ''' instance is assigned.
    ''' </summary>
    Private fPortfDepotWahl As Form_PortfDepotWahl
    Private bListenLaden As Boolean
    Private boStart As Boolean = True
    Private boStops As Boolean

    ''' <summary>
    ''' Each child window is typed only as the base Form, so members of the concrete form can be
    ''' reached only after a cast. Each field is Nothing until its window is opened. Closing a
    ''' modeless form disposes it while this reference stays set, so test IsDisposed or reset the
    ''' field to Nothing before reusing it; a check for Nothing alone is not enough.
    ''' </summary>
    Private f_AUS As Form
    Private f_HB As Form
    Private FDoc As Form
    Private FInfo As Form
    Private FCash As Form
    Private FKV As Form

#End Region

End Class
