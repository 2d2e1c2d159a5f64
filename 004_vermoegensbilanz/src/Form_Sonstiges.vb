' Holds the designer half of a Windows Forms dialog. It releases the designer's component
' container when the form is disposed. It declares every control as a Friend WithEvents field: tab
' pages, text boxes, combo boxes, two data grids with their own context menus, and DevExpress
' group controls and buttons. Handlers in the rest of the partial class can therefore attach to
' these controls through Handles clauses. The final block adds private state that only the other
' part of the class reads and writes: two change-mode values, a sender, a form number, Boolean
' flags, two Guids, and references to helper objects and two other forms.
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Sonstiges
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws, so
        ' the form's window handle and child controls are still released.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched, so the container is disposed only on the explicit path.
            ' components stays Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passes the same flag on, so the base form disposes its own resources and its
            ' Controls collection in the matching mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method in the partial class bind to these controls with Handles.
    ''' Renaming a field here breaks every Handles clause that names it.
    ''' </summary>
    Friend WithEvents lbl_Uebs As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_KreditSicherheit As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtwWertAktuell As System.Windows.Forms.TextBox
    Friend WithEvents txtdWertdatum As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents comiSicherheit As System.Windows.Forms.ComboBox
    Friend WithEvents txtdVertragsende As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Faelligkeitsdatum As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtdVertragsbeginn As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents comiVerwendung As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents comiVKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents comiVertragseigner As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtsVertragsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPageDokumente As System.Windows.Forms.TabPage
    Friend WithEvents TabPageInformationen As System.Windows.Forms.TabPage
    Friend WithEvents but_zurueck As System.Windows.Forms.Button
    Friend WithEvents but_weiter As System.Windows.Forms.Button
    Friend WithEvents but_loeschen As System.Windows.Forms.Button
    Friend WithEvents but_abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_LoeschFrage As System.Windows.Forms.Label
    Friend WithEvents txt_VBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents LabelTrennstrich As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtpRendite As System.Windows.Forms.TextBox
    Friend WithEvents TxtdBis As System.Windows.Forms.TextBox
    Friend WithEvents but_InfoAbBis As System.Windows.Forms.Button
    Friend WithEvents LabelBis As System.Windows.Forms.Label
    Friend WithEvents LabelAb As System.Windows.Forms.Label
    Friend WithEvents TxtdAb As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl_Vertragspartner As System.Windows.Forms.Label
    Friend WithEvents but_Details As System.Windows.Forms.Button
    Friend WithEvents but_WahlNeu As System.Windows.Forms.Button
    Friend WithEvents txt_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtwNominalbetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComiLiquiditaet As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PanelVermFord As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPageEinAus As System.Windows.Forms.TabPage
    ''' <summary>
    ''' DGV and DGV_E are two separate grids, and each has its own set of seven column fields
    ''' declared further down.
    ''' </summary>
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents txtsMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_Termin As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtdTermin As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelKategorie As System.Windows.Forms.Label
    Friend WithEvents ComiVVKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chk_KontoAufgeloest As System.Windows.Forms.CheckBox
    Friend WithEvents but_KontoAufloesen As System.Windows.Forms.Button
    ''' <summary>
    ''' These seven column fields (ID through Dyn) have counterparts at DataGridViewTextBoxColumn1
    ''' through Dyn_E. Every counterpart except the first carries the _E suffix, and Beitrag_E
    ''' stands where Betrag stands here.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The three menu items that follow mirror the TSMI_*_E items of ContextMenuStrip_E, giving
    ''' each grid its own new, change and delete commands.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Umlauts are valid in Visual Basic identifiers, so these names compile as written and must be
    ''' matched exactly wherever they are referenced.
    ''' </summary>
    Friend WithEvents ÄndernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControlVV As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGV_E As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip_E As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Neu_E As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Aendern_E As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_Loeschen_E As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AB_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bis_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Beitrag_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Intervall_E As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dyn_E As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The DevExpress SimpleButtons come in two triples of new, change and delete, marked by the
    ''' suffixes _E and _A.
    ''' </summary>
    Friend WithEvents but_Loeschen_E As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Neu_E As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents But_Aendern_E As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Neu_A As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Aendern_A As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents but_Loeschen_A As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Button and Label resolve without a namespace here, so these fields are the same WinForms
    ''' types as the fully qualified ones above.
    ''' </summary>
    Friend WithEvents but_Assets As Button
    Friend WithEvents labelAssetklassen As Label
    Friend WithEvents LabelArt As Label
    Friend WithEvents comiArt As ComboBox
    Friend WithEvents but_VwzDetails As Button
    Friend WithEvents lbl_VerwendungText As Label

    ''' <summary>
    ''' Result and AenderArt are separate fields of the same enumeration, so either one can be set
    ''' without changing the other. Each holds the enumeration's default member until it is
    ''' assigned.
    ''' </summary>
    Private Result As M_Prog.eAenderArt
    Private AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' Absender uses a different enumeration from the two fields above, so it cannot be assigned
    ''' from them without conversion.
    ''' </summary>
    Private Absender As M_Prog.eAbsender
    ''' <summary>
    ''' FormNr is a Long and starts at 0 until it is set.
    ''' </summary>
    Private FormNr As Long
    ''' <summary>
    ''' These five Boolean flags all start as False, so any logic that tests them before assigning
    ''' sees False.
    ''' </summary>
    Private bListenLaden As Boolean
    Private VermFord As Boolean
    Private Beteiligung As Boolean
    Private Start As Boolean
    Private AssetErfassungErforderlich As Boolean
    ''' <summary>
    ''' Guid is a value type, so ID_Vertrag and GuidKonto are never Nothing and always hold some
    ''' Guid value.
    ''' </summary>
    Private ID_Vertrag As System.Guid
    Private GuidKonto As System.Guid
    ''' <summary>
    ''' These four references start as Nothing, so code must assign them before calling members on
    ''' them, or a NullReferenceException follows.
    ''' </summary>
    Private oForm As Class_Fenster
    Private oSO As Class_Sonstiges
    ''' <summary>
    ''' FDoc and FInfo hold instances of other forms. They are not part of components, so the
    ''' Dispose override above does not dispose them.
    ''' </summary>
    Private FDoc As Form_Dokumente
    Private FInfo As Form_Internet_Tab
End Class
