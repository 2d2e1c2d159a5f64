<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Rendite
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Rendite))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten1")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten2")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Knoten0", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel_Filter = New System.Windows.Forms.Panel()
        Me.PictureBox_close = New System.Windows.Forms.PictureBox()
        Me.Com_Pers = New System.Windows.Forms.ComboBox()
        Me.Lbl_ogV = New System.Windows.Forms.Label()
        Me.Lbl_Name = New System.Windows.Forms.Label()
        Me.chk_Filter = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GaugeControl1 = New DevExpress.XtraGauges.Win.GaugeControl()
        Me.LabelRendite = New System.Windows.Forms.Label()
        Me.CircularGauge2 = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent3 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponent3 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleBackgroundLayerComponent4 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleNeedleComponent3 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.LabelRenditeText = New System.Windows.Forms.Label()
        Me.LabelInfoText = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.But_Standardauswahl = New System.Windows.Forms.Button()
        Me.but_AlleZu = New System.Windows.Forms.Button()
        Me.but_Standard = New System.Windows.Forms.Button()
        Me.but_AlleAuf = New System.Windows.Forms.Button()
        Me.but_RenditeRechnen = New System.Windows.Forms.Button()
        Me.ArcScaleBackgroundLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleEffectLayerComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent()
        Me.ArcScaleNeedleComponent2 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.CircularGauge1 = New DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge()
        Me.ArcScaleBackgroundLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent()
        Me.ArcScaleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent()
        Me.ArcScaleEffectLayerComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent()
        Me.ArcScaleNeedleComponent1 = New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent()
        Me.PanelUEBS = New System.Windows.Forms.Panel()
        Me.LabelUEBS = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.but_Report_Rendite_Design = New System.Windows.Forms.Button()
        Me.but_Report_Rendite = New System.Windows.Forms.Button()
        Me.but_Hilfe = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel_Filter.SuspendLayout()
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.GaugeControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CircularGauge2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.ArcScaleBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleEffectLayerComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CircularGauge1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleEffectLayerComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUEBS.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(531, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "anzeigen für"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel_Filter
        '
        Me.Panel_Filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Filter.Controls.Add(Me.PictureBox_close)
        Me.Panel_Filter.Controls.Add(Me.Label4)
        Me.Panel_Filter.Controls.Add(Me.Com_Pers)
        Me.Panel_Filter.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_Filter.Location = New System.Drawing.Point(0, 40)
        Me.Panel_Filter.Name = "Panel_Filter"
        Me.Panel_Filter.Size = New System.Drawing.Size(836, 30)
        Me.Panel_Filter.TabIndex = 38
        Me.Panel_Filter.Visible = False
        '
        'PictureBox_close
        '
        Me.PictureBox_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_close.Image = CType(resources.GetObject("PictureBox_close.Image"), System.Drawing.Image)
        Me.PictureBox_close.Location = New System.Drawing.Point(804, 5)
        Me.PictureBox_close.Name = "PictureBox_close"
        Me.PictureBox_close.Size = New System.Drawing.Size(26, 22)
        Me.PictureBox_close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_close.TabIndex = 18
        Me.PictureBox_close.TabStop = False
        '
        'Com_Pers
        '
        Me.Com_Pers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Com_Pers.BackColor = System.Drawing.SystemColors.Window
        Me.Com_Pers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Com_Pers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Com_Pers.FormattingEnabled = True
        Me.Com_Pers.Location = New System.Drawing.Point(606, 4)
        Me.Com_Pers.Name = "Com_Pers"
        Me.Com_Pers.Size = New System.Drawing.Size(195, 23)
        Me.Com_Pers.TabIndex = 17
        '
        'Lbl_ogV
        '
        Me.Lbl_ogV.AutoSize = True
        Me.Lbl_ogV.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_ogV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_ogV.Image = My.Resources.Resources.Filter2HS
        Me.Lbl_ogV.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Lbl_ogV.Location = New System.Drawing.Point(350, 15)
        Me.Lbl_ogV.Name = "Lbl_ogV"
        Me.Lbl_ogV.Size = New System.Drawing.Size(59, 13)
        Me.Lbl_ogV.TabIndex = 4
        Me.Lbl_ogV.Text = "      gefiltert"
        Me.Lbl_ogV.Visible = False
        '
        'Lbl_Name
        '
        Me.Lbl_Name.AutoSize = True
        Me.Lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_Name.ForeColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Lbl_Name.Location = New System.Drawing.Point(450, 15)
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
        Me.chk_Filter.Location = New System.Drawing.Point(805, 10)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(22, 22)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(836, 519)
        Me.Panel1.TabIndex = 37
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Controls.Add(Me.GaugeControl1)
        Me.Panel3.Controls.Add(Me.LabelRenditeText)
        Me.Panel3.Controls.Add(Me.LabelInfoText)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(502, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(330, 515)
        Me.Panel3.TabIndex = 39
        '
        'GaugeControl1
        '
        Me.GaugeControl1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GaugeControl1.AutoLayout = False
        Me.GaugeControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GaugeControl1.Controls.Add(Me.LabelRendite)
        Me.GaugeControl1.Gauges.AddRange(New DevExpress.XtraGauges.Base.IGauge() {Me.CircularGauge2})
        Me.GaugeControl1.Location = New System.Drawing.Point(13, 102)
        Me.GaugeControl1.Name = "GaugeControl1"
        Me.GaugeControl1.Size = New System.Drawing.Size(301, 233)
        Me.GaugeControl1.TabIndex = 39
        '
        'LabelRendite
        '
        Me.LabelRendite.BackColor = System.Drawing.Color.White
        Me.LabelRendite.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRendite.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelRendite.Location = New System.Drawing.Point(13, 177)
        Me.LabelRendite.Name = "LabelRendite"
        Me.LabelRendite.Size = New System.Drawing.Size(271, 27)
        Me.LabelRendite.TabIndex = 0
        Me.LabelRendite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CircularGauge2
        '
        Me.CircularGauge2.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent3, Me.ArcScaleBackgroundLayerComponent4})
        Me.CircularGauge2.Bounds = New System.Drawing.Rectangle(6, 4, 286, 223)
        Me.CircularGauge2.Name = "cGauge1"
        Me.CircularGauge2.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent3})
        Me.CircularGauge2.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponent3})
        '
        'ArcScaleBackgroundLayerComponent3
        '
        Me.ArcScaleBackgroundLayerComponent3.ArcScale = Me.ArcScaleComponent3
        Me.ArcScaleBackgroundLayerComponent3.Name = "bg1"
        Me.ArcScaleBackgroundLayerComponent3.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 4.22!)
        Me.ArcScaleBackgroundLayerComponent3.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularQuarter3
        Me.ArcScaleBackgroundLayerComponent3.Size = New System.Drawing.SizeF(250.0!, 88.0!)
        Me.ArcScaleBackgroundLayerComponent3.ZOrder = 1000
        '
        'ArcScaleComponent3
        '
        Me.ArcScaleComponent3.AppearanceTickmarkText.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ArcScaleComponent3.AppearanceTickmarkText.TextBrush = New DevExpress.XtraGauges.Core.Drawing.SolidBrushObject("Color:Black")
        Me.ArcScaleComponent3.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 455.0!)
        Me.ArcScaleComponent3.EndAngle = -74.5!
        Me.ArcScaleComponent3.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponent3.MajorTickmark.ShapeScale = New DevExpress.XtraGauges.Core.Base.FactorF2D(0.8!, 1.0!)
        Me.ArcScaleComponent3.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style9
        Me.ArcScaleComponent3.MajorTickmark.TextOffset = -12.0!
        Me.ArcScaleComponent3.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.FromCenter
        Me.ArcScaleComponent3.MaxValue = 10.0!
        Me.ArcScaleComponent3.MinorTickCount = 4
        Me.ArcScaleComponent3.MinorTickmark.ShapeOffset = 13.0!
        Me.ArcScaleComponent3.MinorTickmark.ShapeScale = New DevExpress.XtraGauges.Core.Base.FactorF2D(0.5!, 1.0!)
        Me.ArcScaleComponent3.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style8
        Me.ArcScaleComponent3.Name = "scale1"
        Me.ArcScaleComponent3.RadiusX = 350.0!
        Me.ArcScaleComponent3.RadiusY = 350.0!
        Me.ArcScaleComponent3.StartAngle = -105.5!
        Me.ArcScaleComponent3.Value = 10.0!
        '
        'ArcScaleBackgroundLayerComponent4
        '
        Me.ArcScaleBackgroundLayerComponent4.ArcScale = Me.ArcScaleComponent3
        Me.ArcScaleBackgroundLayerComponent4.Name = "bg2"
        Me.ArcScaleBackgroundLayerComponent4.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.498!, 4.22!)
        Me.ArcScaleBackgroundLayerComponent4.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.CircularQuarter4
        Me.ArcScaleBackgroundLayerComponent4.Size = New System.Drawing.SizeF(250.0!, 88.0!)
        Me.ArcScaleBackgroundLayerComponent4.ZOrder = 50
        '
        'ArcScaleNeedleComponent3
        '
        Me.ArcScaleNeedleComponent3.ArcScale = Me.ArcScaleComponent3
        Me.ArcScaleNeedleComponent3.EndOffset = -15.0!
        Me.ArcScaleNeedleComponent3.Name = "needle1"
        Me.ArcScaleNeedleComponent3.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.Style4
        Me.ArcScaleNeedleComponent3.StartOffset = 326.0!
        Me.ArcScaleNeedleComponent3.ZOrder = -50
        '
        'LabelRenditeText
        '
        Me.LabelRenditeText.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.LabelRenditeText.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelRenditeText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRenditeText.Location = New System.Drawing.Point(10, 45)
        Me.LabelRenditeText.Name = "LabelRenditeText"
        Me.LabelRenditeText.Size = New System.Drawing.Size(304, 50)
        Me.LabelRenditeText.TabIndex = 35
        Me.LabelRenditeText.Text = "durchschnittliche betragsgewichtete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gesamtkapital-Brutto-Rendite"
        Me.LabelRenditeText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelInfoText
        '
        Me.LabelInfoText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelInfoText.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelInfoText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInfoText.Location = New System.Drawing.Point(6, 485)
        Me.LabelInfoText.Name = "LabelInfoText"
        Me.LabelInfoText.Size = New System.Drawing.Size(356, 23)
        Me.LabelInfoText.TabIndex = 36
        Me.LabelInfoText.Text = "Brutto-Rendite = vor Steuer"
        Me.LabelInfoText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(311, 439)
        Me.Label2.TabIndex = 38
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TreeView1)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(502, 515)
        Me.Panel4.TabIndex = 40
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(0, 38)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Knoten1"
        TreeNode1.Text = "Knoten1"
        TreeNode2.Name = "Knoten2"
        TreeNode2.Text = "Knoten2"
        TreeNode3.Checked = True
        TreeNode3.Name = "Knoten0"
        TreeNode3.Text = "Knoten0"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode3})
        Me.TreeView1.ShowLines = False
        Me.TreeView1.Size = New System.Drawing.Size(502, 439)
        Me.TreeView1.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(502, 38)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Die Durchschnittsrendite wird aus folgenden Vermögenswerten ermittelt:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.But_Standardauswahl)
        Me.Panel2.Controls.Add(Me.but_AlleZu)
        Me.Panel2.Controls.Add(Me.but_Standard)
        Me.Panel2.Controls.Add(Me.but_AlleAuf)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 477)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(502, 38)
        Me.Panel2.TabIndex = 41
        '
        'But_Standardauswahl
        '
        Me.But_Standardauswahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.But_Standardauswahl.Location = New System.Drawing.Point(286, 8)
        Me.But_Standardauswahl.Name = "But_Standardauswahl"
        Me.But_Standardauswahl.Size = New System.Drawing.Size(110, 23)
        Me.But_Standardauswahl.TabIndex = 40
        Me.But_Standardauswahl.Text = "Standard-Auswahl"
        Me.But_Standardauswahl.UseVisualStyleBackColor = True
        '
        'but_AlleZu
        '
        Me.but_AlleZu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AlleZu.Location = New System.Drawing.Point(172, 8)
        Me.but_AlleZu.Name = "but_AlleZu"
        Me.but_AlleZu.Size = New System.Drawing.Size(86, 23)
        Me.but_AlleZu.TabIndex = 40
        Me.but_AlleZu.Text = "- alle schließen"
        Me.but_AlleZu.UseVisualStyleBackColor = True
        '
        'but_Standard
        '
        Me.but_Standard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Standard.Location = New System.Drawing.Point(91, 8)
        Me.but_Standard.Name = "but_Standard"
        Me.but_Standard.Size = New System.Drawing.Size(75, 23)
        Me.but_Standard.TabIndex = 39
        Me.but_Standard.Text = "Std-Ansicht"
        Me.but_Standard.UseVisualStyleBackColor = True
        '
        'but_AlleAuf
        '
        Me.but_AlleAuf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_AlleAuf.Location = New System.Drawing.Point(10, 8)
        Me.but_AlleAuf.Name = "but_AlleAuf"
        Me.but_AlleAuf.Size = New System.Drawing.Size(75, 23)
        Me.but_AlleAuf.TabIndex = 40
        Me.but_AlleAuf.Text = "+ alle öffnen"
        Me.but_AlleAuf.UseVisualStyleBackColor = True
        '
        'but_RenditeRechnen
        '
        Me.but_RenditeRechnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_RenditeRechnen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_RenditeRechnen.Location = New System.Drawing.Point(469, 9)
        Me.but_RenditeRechnen.Name = "but_RenditeRechnen"
        Me.but_RenditeRechnen.Size = New System.Drawing.Size(214, 23)
        Me.but_RenditeRechnen.TabIndex = 34
        Me.but_RenditeRechnen.Text = "neu berechnen (nur in Entwicklung)"
        Me.but_RenditeRechnen.UseVisualStyleBackColor = True
        '
        'ArcScaleBackgroundLayerComponent2
        '
        Me.ArcScaleBackgroundLayerComponent2.ArcScale = Me.ArcScaleComponent2
        Me.ArcScaleBackgroundLayerComponent2.Name = "bg1"
        Me.ArcScaleBackgroundLayerComponent2.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.815!)
        Me.ArcScaleBackgroundLayerComponent2.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.Style32
        Me.ArcScaleBackgroundLayerComponent2.Size = New System.Drawing.SizeF(250.0!, 154.0!)
        Me.ArcScaleBackgroundLayerComponent2.ZOrder = 1000
        '
        'ArcScaleComponent2
        '
        Me.ArcScaleComponent2.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 165.0!)
        Me.ArcScaleComponent2.EndAngle = 0.0!
        Me.ArcScaleComponent2.MajorTickCount = 7
        Me.ArcScaleComponent2.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponent2.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style21
        Me.ArcScaleComponent2.MajorTickmark.TextOffset = 22.0!
        Me.ArcScaleComponent2.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.Parallel
        Me.ArcScaleComponent2.MaxValue = 10.0!
        Me.ArcScaleComponent2.MinorTickCount = 4
        Me.ArcScaleComponent2.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style20
        Me.ArcScaleComponent2.Name = "scale1"
        Me.ArcScaleComponent2.RadiusX = 83.0!
        Me.ArcScaleComponent2.RadiusY = 83.0!
        Me.ArcScaleComponent2.StartAngle = -180.0!
        Me.ArcScaleComponent2.Value = 10.0!
        '
        'ArcScaleEffectLayerComponent2
        '
        Me.ArcScaleEffectLayerComponent2.ArcScale = Me.ArcScaleComponent2
        Me.ArcScaleEffectLayerComponent2.Name = "effect1"
        Me.ArcScaleEffectLayerComponent2.Shader = New DevExpress.XtraGauges.Core.Drawing.OpacityShader("Opacity[0.75]")
        Me.ArcScaleEffectLayerComponent2.ShapeType = DevExpress.XtraGauges.Core.Model.EffectLayerShapeType.Style3
        Me.ArcScaleEffectLayerComponent2.Size = New System.Drawing.SizeF(230.0!, 110.0!)
        Me.ArcScaleEffectLayerComponent2.ZOrder = -1000
        '
        'ArcScaleNeedleComponent2
        '
        Me.ArcScaleNeedleComponent2.ArcScale = Me.ArcScaleComponent2
        Me.ArcScaleNeedleComponent2.EndOffset = -25.0!
        Me.ArcScaleNeedleComponent2.Name = "needle1"
        Me.ArcScaleNeedleComponent2.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.Style8
        Me.ArcScaleNeedleComponent2.StartOffset = -21.0!
        Me.ArcScaleNeedleComponent2.ZOrder = -50
        '
        'CircularGauge1
        '
        Me.CircularGauge1.BackgroundLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent() {Me.ArcScaleBackgroundLayerComponent1})
        Me.CircularGauge1.Bounds = New System.Drawing.Rectangle(6, 6, 239, 193)
        Me.CircularGauge1.EffectLayers.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent() {Me.ArcScaleEffectLayerComponent1})
        Me.CircularGauge1.Name = ""
        Me.CircularGauge1.Needles.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent() {Me.ArcScaleNeedleComponent1})
        Me.CircularGauge1.Scales.AddRange(New DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent() {Me.ArcScaleComponent1})
        '
        'ArcScaleBackgroundLayerComponent1
        '
        Me.ArcScaleBackgroundLayerComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleBackgroundLayerComponent1.Name = "ArcScaleBackgroundLayerComponent1"
        Me.ArcScaleBackgroundLayerComponent1.ScaleCenterPos = New DevExpress.XtraGauges.Core.Base.PointF2D(0.5!, 0.815!)
        Me.ArcScaleBackgroundLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.BackgroundLayerShapeType.Style32
        Me.ArcScaleBackgroundLayerComponent1.Size = New System.Drawing.SizeF(250.0!, 154.0!)
        Me.ArcScaleBackgroundLayerComponent1.ZOrder = 1000
        '
        'ArcScaleComponent1
        '
        Me.ArcScaleComponent1.Center = New DevExpress.XtraGauges.Core.Base.PointF2D(125.0!, 165.0!)
        Me.ArcScaleComponent1.EndAngle = 0.0!
        Me.ArcScaleComponent1.MajorTickmark.FormatString = "{0:F0}"
        Me.ArcScaleComponent1.MajorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style21
        Me.ArcScaleComponent1.MajorTickmark.TextOffset = 22.0!
        Me.ArcScaleComponent1.MajorTickmark.TextOrientation = DevExpress.XtraGauges.Core.Model.LabelOrientation.Parallel
        Me.ArcScaleComponent1.MaxValue = 10.0!
        Me.ArcScaleComponent1.MinorTickCount = 4
        Me.ArcScaleComponent1.MinorTickmark.ShapeType = DevExpress.XtraGauges.Core.Model.TickmarkShapeType.Style20
        Me.ArcScaleComponent1.Name = "ArcScaleComponent1"
        Me.ArcScaleComponent1.RadiusX = 83.0!
        Me.ArcScaleComponent1.RadiusY = 83.0!
        Me.ArcScaleComponent1.StartAngle = -180.0!
        '
        'ArcScaleEffectLayerComponent1
        '
        Me.ArcScaleEffectLayerComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleEffectLayerComponent1.Name = "ArcScaleEffectLayerComponent1"
        Me.ArcScaleEffectLayerComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.EffectLayerShapeType.Style3
        Me.ArcScaleEffectLayerComponent1.Size = New System.Drawing.SizeF(230.0!, 110.0!)
        Me.ArcScaleEffectLayerComponent1.ZOrder = -1000
        '
        'ArcScaleNeedleComponent1
        '
        Me.ArcScaleNeedleComponent1.ArcScale = Me.ArcScaleComponent1
        Me.ArcScaleNeedleComponent1.EndOffset = -25.0!
        Me.ArcScaleNeedleComponent1.Name = "ArcScaleNeedleComponent1"
        Me.ArcScaleNeedleComponent1.ShapeType = DevExpress.XtraGauges.Core.Model.NeedleShapeType.Style8
        Me.ArcScaleNeedleComponent1.StartOffset = -21.0!
        Me.ArcScaleNeedleComponent1.ZOrder = -50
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
        Me.PanelUEBS.Size = New System.Drawing.Size(836, 40)
        Me.PanelUEBS.TabIndex = 36
        '
        'LabelUEBS
        '
        Me.LabelUEBS.BackColor = System.Drawing.Color.Transparent
        Me.LabelUEBS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUEBS.ForeColor = System.Drawing.Color.White
        Me.LabelUEBS.Location = New System.Drawing.Point(5, 5)
        Me.LabelUEBS.Name = "LabelUEBS"
        Me.LabelUEBS.Size = New System.Drawing.Size(287, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Vermögensstruktur - Rentabilität"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel5.Controls.Add(Me.but_Report_Rendite_Design)
        Me.Panel5.Controls.Add(Me.but_Report_Rendite)
        Me.Panel5.Controls.Add(Me.but_Hilfe)
        Me.Panel5.Controls.Add(Me.but_RenditeRechnen)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 589)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(836, 40)
        Me.Panel5.TabIndex = 39
        '
        'but_Report_Rendite_Design
        '
        Me.but_Report_Rendite_Design.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_Rendite_Design.BackgroundImage = My.Resources.Resources.page_white_edit
        Me.but_Report_Rendite_Design.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.but_Report_Rendite_Design.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_Rendite_Design.FlatAppearance.BorderSize = 0
        Me.but_Report_Rendite_Design.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.but_Report_Rendite_Design.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.but_Report_Rendite_Design.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report_Rendite_Design.Location = New System.Drawing.Point(689, 8)
        Me.but_Report_Rendite_Design.Name = "but_Report_Rendite_Design"
        Me.but_Report_Rendite_Design.Size = New System.Drawing.Size(25, 25)
        Me.but_Report_Rendite_Design.TabIndex = 452
        Me.but_Report_Rendite_Design.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Report_Rendite_Design.UseVisualStyleBackColor = True
        '
        'but_Report_Rendite
        '
        Me.but_Report_Rendite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Report_Rendite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Report_Rendite.FlatAppearance.BorderSize = 0
        Me.but_Report_Rendite.Image = My.Resources.Resources.drucker_pdf
        Me.but_Report_Rendite.Location = New System.Drawing.Point(778, 8)
        Me.but_Report_Rendite.Name = "but_Report_Rendite"
        Me.but_Report_Rendite.Size = New System.Drawing.Size(50, 25)
        Me.but_Report_Rendite.TabIndex = 451
        Me.but_Report_Rendite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Report_Rendite.UseVisualStyleBackColor = True
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.Location = New System.Drawing.Point(8, 8)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(27, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "gesamtrendite.chm"
        '
        'Form_Rendite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(836, 629)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Filter)
        Me.Controls.Add(Me.PanelUEBS)
        Me.Controls.Add(Me.Panel5)
        Me.HelpProvider1.SetHelpKeyword(Me, "gesamtrendite.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_Rendite"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_Rendite1"
        Me.Panel_Filter.ResumeLayout(False)
        CType(Me.PictureBox_close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.GaugeControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CircularGauge2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.ArcScaleBackgroundLayerComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleEffectLayerComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CircularGauge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleBackgroundLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleEffectLayerComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArcScaleNeedleComponent1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox_close As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel_Filter As System.Windows.Forms.Panel
    Friend WithEvents Com_Pers As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents but_RenditeRechnen As System.Windows.Forms.Button
    Friend WithEvents LabelRenditeText As System.Windows.Forms.Label
    Friend WithEvents LabelInfoText As System.Windows.Forms.Label
    Friend WithEvents but_AlleZu As System.Windows.Forms.Button
    Friend WithEvents but_AlleAuf As System.Windows.Forms.Button
    Friend WithEvents but_Standard As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents But_Standardauswahl As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CircularGauge1 As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Private WithEvents ArcScaleBackgroundLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleEffectLayerComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent
    Private WithEvents ArcScaleNeedleComponent1 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Private WithEvents ArcScaleBackgroundLayerComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleEffectLayerComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleEffectLayerComponent
    Private WithEvents ArcScaleNeedleComponent2 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Friend WithEvents GaugeControl1 As DevExpress.XtraGauges.Win.GaugeControl
    Friend WithEvents LabelRendite As System.Windows.Forms.Label
    Friend WithEvents CircularGauge2 As DevExpress.XtraGauges.Win.Gauges.Circular.CircularGauge
    Private WithEvents ArcScaleBackgroundLayerComponent3 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleComponent3 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleComponent
    Private WithEvents ArcScaleBackgroundLayerComponent4 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleBackgroundLayerComponent
    Private WithEvents ArcScaleNeedleComponent3 As DevExpress.XtraGauges.Win.Gauges.Circular.ArcScaleNeedleComponent
    Friend WithEvents but_Report_Rendite As System.Windows.Forms.Button
    Friend WithEvents but_Report_Rendite_Design As System.Windows.Forms.Button
End Class
