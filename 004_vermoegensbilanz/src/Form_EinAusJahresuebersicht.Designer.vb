<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EinAusJahresuebersicht
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EinAusJahresuebersicht))
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions1 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Jan", New Object() {1})
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Febr", New Object() {2})
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("März", New Object() {4})
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("April", New Object() {5})
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Mai", New Object() {4})
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juni", New Object() {6})
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juli", New Object() {15})
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Aug", New Object() {10})
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Sept", New Object() {10})
        Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Okt", New Object() {10})
        Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Nov", New Object() {13})
        Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Dez", New Object() {20})
        Dim SideBySideBarSeriesView1 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RectangleGradientFillOptions1 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions2 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint13 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Jan", New Object() {15})
        Dim SeriesPoint14 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Febr", New Object() {10})
        Dim SeriesPoint15 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("März", New Object() {8})
        Dim SeriesPoint16 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("April", New Object() {9})
        Dim SeriesPoint17 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Mai", New Object() {12})
        Dim SeriesPoint18 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juni", New Object() {15})
        Dim SeriesPoint19 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juli", New Object() {16})
        Dim SeriesPoint20 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Aug", New Object() {17})
        Dim SeriesPoint21 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Sept", New Object() {18})
        Dim SeriesPoint22 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Okt", New Object() {19})
        Dim SeriesPoint23 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Nov", New Object() {12})
        Dim SeriesPoint24 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Dez", New Object() {5})
        Dim SideBySideBarSeriesView2 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RectangleGradientFillOptions2 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions3 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint25 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Jan", New Object() {10})
        Dim SeriesPoint26 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Febr", New Object() {20})
        Dim SeriesPoint27 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("März", New Object() {30})
        Dim SeriesPoint28 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("April", New Object() {40})
        Dim SeriesPoint29 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Mai", New Object() {10})
        Dim SeriesPoint30 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juni", New Object() {20})
        Dim SeriesPoint31 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juli", New Object() {30})
        Dim SeriesPoint32 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Aug", New Object() {40})
        Dim SeriesPoint33 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Sept", New Object() {0})
        Dim SeriesPoint34 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Okt", New Object() {0})
        Dim SeriesPoint35 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Nov", New Object() {0})
        Dim SeriesPoint36 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Dez", New Object() {0})
        Dim SideBySideBarSeriesView3 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RectangleGradientFillOptions3 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim PointOptions4 As DevExpress.XtraCharts.PointOptions = New DevExpress.XtraCharts.PointOptions
        Dim SeriesPoint37 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Jan", New Object() {10})
        Dim SeriesPoint38 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Febr", New Object() {20})
        Dim SeriesPoint39 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("März", New Object() {30})
        Dim SeriesPoint40 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("April", New Object() {40})
        Dim SeriesPoint41 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Mai", New Object() {10})
        Dim SeriesPoint42 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juni", New Object() {20})
        Dim SeriesPoint43 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Juli", New Object() {30})
        Dim SeriesPoint44 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Aug", New Object() {40})
        Dim SeriesPoint45 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Sept", New Object() {0})
        Dim SeriesPoint46 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Okt", New Object() {0})
        Dim SeriesPoint47 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Nov", New Object() {0})
        Dim SeriesPoint48 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("Dez", New Object() {0})
        Dim SideBySideBarSeriesView4 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim RectangleGradientFillOptions4 As DevExpress.XtraCharts.RectangleGradientFillOptions = New DevExpress.XtraCharts.RectangleGradientFillOptions()
        Dim SideBySideBarSeriesLabel5 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel
        Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle
        Me.Panel_Wahl = New System.Windows.Forms.Panel
        Me.chk_Ueberschuss = New System.Windows.Forms.CheckBox
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.but_Drucken = New System.Windows.Forms.Button
        Me.PictureBoxRE = New System.Windows.Forms.PictureBox
        Me.PictureBoxLI = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Nud_Jahr = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chk_Beschriftung = New System.Windows.Forms.CheckBox
        Me.lib_Konten = New System.Windows.Forms.ListBox
        Me.chk_ohneVarEA = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_3D = New System.Windows.Forms.CheckBox
        Me.com_Pers = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChartControlJahr = New DevExpress.XtraCharts.ChartControl
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel_Wahl.SuspendLayout()
        CType(Me.PictureBoxRE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nud_Jahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ChartControlJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Wahl
        '
        Me.Panel_Wahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Wahl.Controls.Add(Me.chk_Ueberschuss)
        Me.Panel_Wahl.Controls.Add(Me.but_Hilfe)
        Me.Panel_Wahl.Controls.Add(Me.but_Drucken)
        Me.Panel_Wahl.Controls.Add(Me.PictureBoxRE)
        Me.Panel_Wahl.Controls.Add(Me.PictureBoxLI)
        Me.Panel_Wahl.Controls.Add(Me.Label4)
        Me.Panel_Wahl.Controls.Add(Me.Nud_Jahr)
        Me.Panel_Wahl.Controls.Add(Me.Label2)
        Me.Panel_Wahl.Controls.Add(Me.Label1)
        Me.Panel_Wahl.Controls.Add(Me.chk_Beschriftung)
        Me.Panel_Wahl.Controls.Add(Me.lib_Konten)
        Me.Panel_Wahl.Controls.Add(Me.chk_ohneVarEA)
        Me.Panel_Wahl.Controls.Add(Me.Label5)
        Me.Panel_Wahl.Controls.Add(Me.chk_3D)
        Me.Panel_Wahl.Controls.Add(Me.com_Pers)
        Me.Panel_Wahl.Controls.Add(Me.Label3)
        Me.Panel_Wahl.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_Wahl.Location = New System.Drawing.Point(684, 40)
        Me.Panel_Wahl.Name = "Panel_Wahl"
        Me.Panel_Wahl.Size = New System.Drawing.Size(150, 586)
        Me.Panel_Wahl.TabIndex = 8
        '
        'chk_Ueberschuss
        '
        Me.chk_Ueberschuss.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Ueberschuss.Location = New System.Drawing.Point(10, 60)
        Me.chk_Ueberschuss.Name = "chk_Ueberschuss"
        Me.chk_Ueberschuss.Size = New System.Drawing.Size(107, 23)
        Me.chk_Ueberschuss.TabIndex = 217
        Me.chk_Ueberschuss.Text = "Überschuss"
        Me.chk_Ueberschuss.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(11, 518)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(130, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'but_Drucken
        '
        Me.but_Drucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.but_Drucken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Drucken.Image = My.Resources.Resources.printer
        Me.but_Drucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Drucken.Location = New System.Drawing.Point(10, 549)
        Me.but_Drucken.Name = "but_Drucken"
        Me.but_Drucken.Size = New System.Drawing.Size(130, 25)
        Me.but_Drucken.TabIndex = 38
        Me.but_Drucken.Text = "drucken, exportieren"
        Me.but_Drucken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Drucken.UseVisualStyleBackColor = True
        '
        'PictureBoxRE
        '
        Me.PictureBoxRE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxRE.Image = CType(resources.GetObject("PictureBoxRE.Image"), System.Drawing.Image)
        Me.PictureBoxRE.Location = New System.Drawing.Point(5, 7)
        Me.PictureBoxRE.Name = "PictureBoxRE"
        Me.PictureBoxRE.Size = New System.Drawing.Size(144, 25)
        Me.PictureBoxRE.TabIndex = 36
        Me.PictureBoxRE.TabStop = False
        '
        'PictureBoxLI
        '
        Me.PictureBoxLI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxLI.Image = CType(resources.GetObject("PictureBoxLI.Image"), System.Drawing.Image)
        Me.PictureBoxLI.Location = New System.Drawing.Point(1, 7)
        Me.PictureBoxLI.Name = "PictureBoxLI"
        Me.PictureBoxLI.Size = New System.Drawing.Size(144, 25)
        Me.PictureBoxLI.TabIndex = 37
        Me.PictureBoxLI.TabStop = False
        Me.PictureBoxLI.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 191)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Jahr"
        '
        'Nud_Jahr
        '
        Me.Nud_Jahr.BackColor = System.Drawing.SystemColors.Window
        Me.Nud_Jahr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nud_Jahr.Location = New System.Drawing.Point(10, 207)
        Me.Nud_Jahr.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.Nud_Jahr.Minimum = New Decimal(New Integer() {1950, 0, 0, 0})
        Me.Nud_Jahr.Name = "Nud_Jahr"
        Me.Nud_Jahr.Size = New System.Drawing.Size(130, 21)
        Me.Nud_Jahr.TabIndex = 34
        Me.Nud_Jahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Nud_Jahr.Value = New Decimal(New Integer() {1950, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 374)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Darstellung"
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Konten"
        '
        'chk_Beschriftung
        '
        Me.chk_Beschriftung.Checked = True
        Me.chk_Beschriftung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Beschriftung.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Beschriftung.Location = New System.Drawing.Point(10, 417)
        Me.chk_Beschriftung.Name = "chk_Beschriftung"
        Me.chk_Beschriftung.Size = New System.Drawing.Size(107, 23)
        Me.chk_Beschriftung.TabIndex = 29
        Me.chk_Beschriftung.Text = "Betragsanzeige"
        Me.chk_Beschriftung.UseVisualStyleBackColor = True
        Me.chk_Beschriftung.Visible = False
        '
        'lib_Konten
        '
        Me.lib_Konten.FormattingEnabled = True
        Me.lib_Konten.Location = New System.Drawing.Point(10, 113)
        Me.lib_Konten.Name = "lib_Konten"
        Me.lib_Konten.Size = New System.Drawing.Size(130, 69)
        Me.lib_Konten.TabIndex = 28
        '
        'chk_ohneVarEA
        '
        Me.chk_ohneVarEA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneVarEA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ohneVarEA.Location = New System.Drawing.Point(10, 290)
        Me.chk_ohneVarEA.Name = "chk_ohneVarEA"
        Me.chk_ohneVarEA.Size = New System.Drawing.Size(137, 33)
        Me.chk_ohneVarEA.TabIndex = 27
        Me.chk_ohneVarEA.Text = "ohne Pauschalen für variable Einn./Ausg." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chk_ohneVarEA.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Anzeige für"
        '
        'chk_3D
        '
        Me.chk_3D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_3D.Location = New System.Drawing.Point(10, 390)
        Me.chk_3D.Name = "chk_3D"
        Me.chk_3D.Size = New System.Drawing.Size(107, 23)
        Me.chk_3D.TabIndex = 7
        Me.chk_3D.Text = "3D - Darstellung"
        Me.chk_3D.UseVisualStyleBackColor = True
        Me.chk_3D.Visible = False
        '
        'com_Pers
        '
        Me.com_Pers.BackColor = System.Drawing.SystemColors.Window
        Me.com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.com_Pers.FormattingEnabled = True
        Me.com_Pers.Location = New System.Drawing.Point(10, 259)
        Me.com_Pers.Name = "com_Pers"
        Me.com_Pers.Size = New System.Drawing.Size(130, 21)
        Me.com_Pers.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Info
        Me.Label3.Location = New System.Drawing.Point(8, 443)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 96)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Also hier fehlt noch eine Auswertung. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die echten" & _
            " Aus-Eingaben, wenn Haushaltsbuch geführt wird. Beide Tabellen zusammennehmen!"
        Me.Label3.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ChartControlJahr)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(684, 586)
        Me.Panel1.TabIndex = 10
        '
        'ChartControlJahr
        '
        Me.ChartControlJahr.AppearanceName = "Light"
        Me.ChartControlJahr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChartControlJahr.BorderOptions.Visible = False
        XyDiagram1.AxisX.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Tickmarks.MinorVisible = False
        XyDiagram1.AxisX.Title.Antialiasing = False
        XyDiagram1.AxisX.Title.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        XyDiagram1.AxisX.Title.Text = "Monat"
        XyDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XyDiagram1.AxisY.GridLines.Color = System.Drawing.Color.Silver
        XyDiagram1.AxisY.GridLines.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Range.ScrollingRange.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        Me.ChartControlJahr.Diagram = XyDiagram1
        Me.ChartControlJahr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControlJahr.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Right
        Me.ChartControlJahr.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.Top
        Me.ChartControlJahr.Legend.BackColor = System.Drawing.Color.Transparent
        Me.ChartControlJahr.Legend.Border.Visible = False
        Me.ChartControlJahr.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.ChartControlJahr.Location = New System.Drawing.Point(0, 0)
        Me.ChartControlJahr.Name = "ChartControlJahr"
        Me.ChartControlJahr.PaletteName = "Metro"
        SideBySideBarSeriesLabel1.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel1.Border.Visible = False
        SideBySideBarSeriesLabel1.LineLength = 3
        SideBySideBarSeriesLabel1.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        SideBySideBarSeriesLabel1.LineVisible = True
        SideBySideBarSeriesLabel1.OverlappingOptionsTypeName = "OverlappingOptions"
        SideBySideBarSeriesLabel1.TextColor = System.Drawing.Color.Green
        Series1.Label = SideBySideBarSeriesLabel1
        Series1.Name = "Einnahmen"
        PointOptions1.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.FixedPoint
        PointOptions1.ValueNumericOptions.Precision = 0
        Series1.PointOptions = PointOptions1
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2, SeriesPoint3, SeriesPoint4, SeriesPoint5, SeriesPoint6, SeriesPoint7, SeriesPoint8, SeriesPoint9, SeriesPoint10, SeriesPoint11, SeriesPoint12})
        SideBySideBarSeriesView1.BarWidth = 0.7
        SideBySideBarSeriesView1.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions1.Color2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(79, Byte), Integer))
        RectangleGradientFillOptions1.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        SideBySideBarSeriesView1.FillStyle.Options = RectangleGradientFillOptions1
        Series1.View = SideBySideBarSeriesView1
        SideBySideBarSeriesLabel2.BackColor = System.Drawing.Color.Transparent
        SideBySideBarSeriesLabel2.Border.Visible = False
        SideBySideBarSeriesLabel2.LineLength = 3
        SideBySideBarSeriesLabel2.LineStyle.DashStyle = DevExpress.XtraCharts.DashStyle.Dot
        SideBySideBarSeriesLabel2.LineVisible = True
        SideBySideBarSeriesLabel2.OverlappingOptionsTypeName = "OverlappingOptions"
        Series2.Label = SideBySideBarSeriesLabel2
        Series2.Name = "Ausgaben"
        PointOptions2.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.FixedPoint
        PointOptions2.ValueNumericOptions.Precision = 0
        Series2.PointOptions = PointOptions2
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint13, SeriesPoint14, SeriesPoint15, SeriesPoint16, SeriesPoint17, SeriesPoint18, SeriesPoint19, SeriesPoint20, SeriesPoint21, SeriesPoint22, SeriesPoint23, SeriesPoint24})
        SideBySideBarSeriesView2.BarWidth = 0.7
        SideBySideBarSeriesView2.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions2.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        RectangleGradientFillOptions2.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        SideBySideBarSeriesView2.FillStyle.Options = RectangleGradientFillOptions2
        Series2.View = SideBySideBarSeriesView2
        SideBySideBarSeriesLabel3.Border.Visible = False
        SideBySideBarSeriesLabel3.LineLength = 3
        SideBySideBarSeriesLabel3.LineVisible = True
        SideBySideBarSeriesLabel3.OverlappingOptionsTypeName = "OverlappingOptions"
        SideBySideBarSeriesLabel3.TextColor = System.Drawing.Color.Black
        Series3.Label = SideBySideBarSeriesLabel3
        Series3.LegendText = "Überschuss"
        Series3.Name = "Diff"
        PointOptions3.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions3.ValueNumericOptions.Precision = 0
        Series3.PointOptions = PointOptions3
        Series3.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint25, SeriesPoint26, SeriesPoint27, SeriesPoint28, SeriesPoint29, SeriesPoint30, SeriesPoint31, SeriesPoint32, SeriesPoint33, SeriesPoint34, SeriesPoint35, SeriesPoint36})
        SideBySideBarSeriesView3.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions3.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        SideBySideBarSeriesView3.FillStyle.Options = RectangleGradientFillOptions3
        Series3.View = SideBySideBarSeriesView3
        SideBySideBarSeriesLabel4.Border.Visible = False
        SideBySideBarSeriesLabel4.LineLength = 3
        SideBySideBarSeriesLabel4.LineVisible = True
        SideBySideBarSeriesLabel4.OverlappingOptionsTypeName = "OverlappingOptions"
        SideBySideBarSeriesLabel4.TextColor = System.Drawing.Color.Black
        Series4.Label = SideBySideBarSeriesLabel4
        Series4.LegendText = "Fehlbetrag"
        Series4.Name = "Diffm"
        PointOptions4.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        PointOptions4.ValueNumericOptions.Precision = 0
        Series4.PointOptions = PointOptions4
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint37, SeriesPoint38, SeriesPoint39, SeriesPoint40, SeriesPoint41, SeriesPoint42, SeriesPoint43, SeriesPoint44, SeriesPoint45, SeriesPoint46, SeriesPoint47, SeriesPoint48})
        SideBySideBarSeriesView4.FillStyle.FillMode = DevExpress.XtraCharts.FillMode.Gradient
        RectangleGradientFillOptions4.GradientMode = DevExpress.XtraCharts.RectangleGradientMode.LeftToRight
        SideBySideBarSeriesView4.FillStyle.Options = RectangleGradientFillOptions4
        Series4.View = SideBySideBarSeriesView4
        Me.ChartControlJahr.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2, Series3, Series4}
        SideBySideBarSeriesLabel5.LineVisible = True
        SideBySideBarSeriesLabel5.OverlappingOptionsTypeName = "OverlappingOptions"
        Me.ChartControlJahr.SeriesTemplate.Label = SideBySideBarSeriesLabel5
        Me.ChartControlJahr.Size = New System.Drawing.Size(680, 582)
        Me.ChartControlJahr.TabIndex = 9
        ChartTitle1.Antialiasing = False
        ChartTitle1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartTitle1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Jahresübersicht"
        Me.ChartControlJahr.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
        '
        'PanelUEBS
        '
        Me.PanelUEBS.BackColor = System.Drawing.Color.Blue
        Me.PanelUEBS.Controls.Add(Me.Lbl_ogV)
        Me.PanelUEBS.Controls.Add(Me.Lbl_Name)
        Me.PanelUEBS.Controls.Add(Me.chk_Filter)
        Me.PanelUEBS.Controls.Add(Me.LabelUEBS)
        Me.PanelUEBS.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelUEBS.Location = New System.Drawing.Point(0, 0)
        Me.PanelUEBS.Name = "PanelUEBS"
        Me.PanelUEBS.Size = New System.Drawing.Size(834, 40)
        Me.PanelUEBS.TabIndex = 26
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.White
        Me.Lbl_ogV.Location = New System.Drawing.Point(525, 21)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(80, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "(ohne var. E/A)"
        Me.Lbl_ogV.Visible = False
        '
        'Lbl_Name
        '
        Me.Lbl_Name.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.White
        Me.Lbl_Name.Location = New System.Drawing.Point(610, 21)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(22, 13)
        Me.Lbl_Name.TabIndex = 3
        Me.Lbl_Name.Text = "xxx"
        Me.Lbl_Name.Visible = False
        '
        'chk_Filter
        '
        Me.chk_Filter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chk_Filter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Filter.AutoSize = True
        Me.chk_Filter.BackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Filter.FlatAppearance.BorderSize = 0
        Me.chk_Filter.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chk_Filter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chk_Filter.ForeColor = System.Drawing.Color.White
        Me.chk_Filter.Image = My.Resources.Resources.cog
        Me.chk_Filter.Location = New System.Drawing.Point(803, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.UseVisualStyleBackColor = False
        Me.chk_Filter.Visible = False
        '
        'LabelUEBS
        '
        Me.LabelUEBS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(437, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Einnahmen  Ausgaben  -  Jahresübersicht"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_EinAusJahresuebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 626)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Wahl)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "jahresuebersicht.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_EinAusJahresuebersicht"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_EinAusJahresuebersicht"
        Me.Panel_Wahl.ResumeLayout(False)
        Me.Panel_Wahl.PerformLayout()
        CType(Me.PictureBoxRE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nud_Jahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControlJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Wahl As System.Windows.Forms.Panel
    Friend WithEvents chk_ohneVarEA As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_3D As System.Windows.Forms.CheckBox
    Friend WithEvents com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lib_Konten As System.Windows.Forms.ListBox
    Friend WithEvents chk_Beschriftung As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Nud_Jahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxRE As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLI As System.Windows.Forms.PictureBox
    Friend WithEvents ChartControlJahr As DevExpress.XtraCharts.ChartControl
    Friend WithEvents but_Drucken As System.Windows.Forms.Button
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chk_Ueberschuss As System.Windows.Forms.CheckBox
End Class
