<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EinAus_Umsatzliste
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_EinAus_Umsatzliste))
        Me.Panel_Wahl = New System.Windows.Forms.Panel
        Me.but_Hilfe = New System.Windows.Forms.Button
        Me.PictureBoxRE = New System.Windows.Forms.PictureBox
        Me.PictureBoxLI = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LiB_Konten = New System.Windows.Forms.ListBox
        Me.Lil_Heute = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_Gitter = New System.Windows.Forms.CheckBox
        Me.chk_ohneVarEA = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LiV_Umsaetze = New System.Windows.Forms.ListView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelUEBS = New System.Windows.Forms.Panel
        Me.Lbl_ogV = New System.Windows.Forms.Label
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.chk_Filter = New System.Windows.Forms.CheckBox
        Me.LabelUEBS = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel_Wahl.SuspendLayout()
        CType(Me.PictureBoxRE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelUEBS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Wahl
        '
        Me.Panel_Wahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.Panel_Wahl.Controls.Add(Me.but_Hilfe)
        Me.Panel_Wahl.Controls.Add(Me.PictureBoxRE)
        Me.Panel_Wahl.Controls.Add(Me.PictureBoxLI)
        Me.Panel_Wahl.Controls.Add(Me.LinkLabel1)
        Me.Panel_Wahl.Controls.Add(Me.LiB_Konten)
        Me.Panel_Wahl.Controls.Add(Me.Lil_Heute)
        Me.Panel_Wahl.Controls.Add(Me.Label5)
        Me.Panel_Wahl.Controls.Add(Me.chk_Gitter)
        Me.Panel_Wahl.Controls.Add(Me.chk_ohneVarEA)
        Me.Panel_Wahl.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel_Wahl.Location = New System.Drawing.Point(684, 40)
        Me.Panel_Wahl.Name = "Panel_Wahl"
        Me.Panel_Wahl.Size = New System.Drawing.Size(150, 621)
        Me.Panel_Wahl.TabIndex = 7
        '
        'but_Hilfe
        '
        Me.but_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Hilfe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Hilfe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.but_Hilfe.Image = My.Resources.Resources.Help
        Me.but_Hilfe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_Hilfe.Location = New System.Drawing.Point(10, 555)
        Me.but_Hilfe.Name = "but_Hilfe"
        Me.but_Hilfe.Size = New System.Drawing.Size(128, 25)
        Me.but_Hilfe.TabIndex = 216
        Me.but_Hilfe.Text = "Hilfe"
        Me.but_Hilfe.UseVisualStyleBackColor = True
        '
        'PictureBoxRE
        '
        Me.PictureBoxRE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxRE.Image = CType(resources.GetObject("PictureBoxRE.Image"), System.Drawing.Image)
        Me.PictureBoxRE.Location = New System.Drawing.Point(5, 7)
        Me.PictureBoxRE.Name = "PictureBoxRE"
        Me.PictureBoxRE.Size = New System.Drawing.Size(144, 25)
        Me.PictureBoxRE.TabIndex = 38
        Me.PictureBoxRE.TabStop = False
        '
        'PictureBoxLI
        '
        Me.PictureBoxLI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxLI.Image = CType(resources.GetObject("PictureBoxLI.Image"), System.Drawing.Image)
        Me.PictureBoxLI.Location = New System.Drawing.Point(1, 7)
        Me.PictureBoxLI.Name = "PictureBoxLI"
        Me.PictureBoxLI.Size = New System.Drawing.Size(144, 25)
        Me.PictureBoxLI.TabIndex = 39
        Me.PictureBoxLI.TabStop = False
        Me.PictureBoxLI.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.Location = New System.Drawing.Point(7, 35)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 13)
        Me.LinkLabel1.TabIndex = 23
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Gehe zu heute"
        '
        'LiB_Konten
        '
        Me.LiB_Konten.FormattingEnabled = True
        Me.LiB_Konten.Location = New System.Drawing.Point(10, 113)
        Me.LiB_Konten.Name = "LiB_Konten"
        Me.LiB_Konten.Size = New System.Drawing.Size(128, 69)
        Me.LiB_Konten.TabIndex = 1
        '
        'Lil_Heute
        '
        Me.Lil_Heute.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Lil_Heute.Location = New System.Drawing.Point(7, 48)
        Me.Lil_Heute.Name = "Lil_Heute"
        Me.Lil_Heute.Size = New System.Drawing.Size(143, 23)
        Me.Lil_Heute.TabIndex = 2
        Me.Lil_Heute.TabStop = True
        Me.Lil_Heute.Text = ".."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Konten"
        '
        'chk_Gitter
        '
        Me.chk_Gitter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chk_Gitter.Appearance = System.Windows.Forms.Appearance.Button
        Me.chk_Gitter.Checked = True
        Me.chk_Gitter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Gitter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Gitter.Location = New System.Drawing.Point(10, 586)
        Me.chk_Gitter.Name = "chk_Gitter"
        Me.chk_Gitter.Size = New System.Drawing.Size(128, 23)
        Me.chk_Gitter.TabIndex = 22
        Me.chk_Gitter.Text = "Gitter"
        Me.chk_Gitter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chk_Gitter.UseVisualStyleBackColor = True
        '
        'chk_ohneVarEA
        '
        Me.chk_ohneVarEA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_ohneVarEA.Location = New System.Drawing.Point(10, 290)
        Me.chk_ohneVarEA.Name = "chk_ohneVarEA"
        Me.chk_ohneVarEA.Size = New System.Drawing.Size(128, 37)
        Me.chk_ohneVarEA.TabIndex = 7
        Me.chk_ohneVarEA.Text = "ohne Pauschalen für variable Einn./Ausg."
        Me.chk_ohneVarEA.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.LiV_Umsaetze)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(684, 621)
        Me.Panel1.TabIndex = 8
        '
        'LiV_Umsaetze
        '
        Me.LiV_Umsaetze.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LiV_Umsaetze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Umsaetze.FullRowSelect = True
        Me.LiV_Umsaetze.GridLines = True
        Me.LiV_Umsaetze.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LiV_Umsaetze.Location = New System.Drawing.Point(0, 98)
        Me.LiV_Umsaetze.MultiSelect = False
        Me.LiV_Umsaetze.Name = "LiV_Umsaetze"
        Me.LiV_Umsaetze.ShowGroups = False
        Me.LiV_Umsaetze.Size = New System.Drawing.Size(680, 519)
        Me.LiV_Umsaetze.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LiV_Umsaetze.TabIndex = 0
        Me.LiV_Umsaetze.UseCompatibleStateImageBehavior = False
        Me.LiV_Umsaetze.View = System.Windows.Forms.View.Details
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(680, 98)
        Me.Panel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(657, 80)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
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
        Me.chk_Filter.AutoSize = True
        Me.chk_Filter.BackColor = System.Drawing.Color.Transparent
        Me.chk_Filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chk_Filter.ForeColor = System.Drawing.Color.White
        Me.chk_Filter.Location = New System.Drawing.Point(777, 20)
        Me.chk_Filter.Name = "chk_Filter"
        Me.chk_Filter.Size = New System.Drawing.Size(48, 17)
        Me.chk_Filter.TabIndex = 2
        Me.chk_Filter.Text = "Filter"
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
        Me.LabelUEBS.Size = New System.Drawing.Size(405, 30)
        Me.LabelUEBS.TabIndex = 1
        Me.LabelUEBS.Text = " Einnahmen  Ausgaben  -  Kontoumsätze"
        Me.LabelUEBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "vb.chm"
        '
        'Form_EinAus_Umsatzliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(834, 661)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel_Wahl)
        Me.Controls.Add(Me.PanelUEBS)
        Me.HelpProvider1.SetHelpKeyword(Me, "umsaetze.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Form_EinAus_Umsatzliste"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Form_EinAus_Umsatzliste"
        Me.Panel_Wahl.ResumeLayout(False)
        Me.Panel_Wahl.PerformLayout()
        CType(Me.PictureBoxRE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PanelUEBS.ResumeLayout(False)
        Me.PanelUEBS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Wahl As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chk_Gitter As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ohneVarEA As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LiV_Umsaetze As System.Windows.Forms.ListView
    Friend WithEvents LiB_Konten As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lil_Heute As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelUEBS As System.Windows.Forms.Panel
    Friend WithEvents Lbl_ogV As System.Windows.Forms.Label
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents chk_Filter As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUEBS As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBoxRE As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLI As System.Windows.Forms.PictureBox
    Friend WithEvents but_Hilfe As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
