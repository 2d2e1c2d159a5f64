<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_DBImport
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_DBImport))
        Me.Label2 = New System.Windows.Forms.Label
        Me.but_ImportStarten = New System.Windows.Forms.Button
        Me.but_ImportOrdner = New System.Windows.Forms.Button
        Me.but_schliessen = New System.Windows.Forms.Button
        Me.but_zipDateiWahl = New System.Windows.Forms.Button
        Me.Lbl_ZipPfadDatei = New System.Windows.Forms.Label
        Me.Label_Versionspruefung = New System.Windows.Forms.Label
        Me.Label_DBName = New System.Windows.Forms.Label
        Me.GroupControlName = New DevExpress.XtraEditors.GroupControl
        Me.PanelDBName = New System.Windows.Forms.Panel
        Me.Lbl_Name = New System.Windows.Forms.Label
        Me.but_DBWahl = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.LabelDatum = New System.Windows.Forms.Label
        Me.GroupControlDatum = New DevExpress.XtraEditors.GroupControl
        Me.lbl_DatumDBAlt = New System.Windows.Forms.Label
        Me.lbl_DatumImportDB = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StyleController1 = New DevExpress.XtraEditors.StyleController(Me.components)
        Me.LabelHinweis = New System.Windows.Forms.Label
        CType(Me.GroupControlName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlName.SuspendLayout()
        Me.PanelDBName.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GroupControlDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControlDatum.SuspendLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(6)
        Me.Label2.Size = New System.Drawing.Size(546, 45)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Importieren einer Datenbank. Sie können eine Datenbank importieren, die aus einer" & _
            " anderen Vermögensbilanz-Installation exportiert wurde."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_ImportStarten
        '
        Me.but_ImportStarten.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ImportStarten.Location = New System.Drawing.Point(5, 623)
        Me.but_ImportStarten.Name = "but_ImportStarten"
        Me.but_ImportStarten.Size = New System.Drawing.Size(253, 29)
        Me.but_ImportStarten.TabIndex = 4
        Me.but_ImportStarten.Text = "Import starten"
        Me.but_ImportStarten.UseVisualStyleBackColor = True
        '
        'but_ImportOrdner
        '
        Me.but_ImportOrdner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_ImportOrdner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_ImportOrdner.Location = New System.Drawing.Point(295, 629)
        Me.but_ImportOrdner.Name = "but_ImportOrdner"
        Me.but_ImportOrdner.Size = New System.Drawing.Size(120, 23)
        Me.but_ImportOrdner.TabIndex = 16
        Me.but_ImportOrdner.TabStop = False
        Me.but_ImportOrdner.Text = "Import-Ordner öffnen"
        Me.but_ImportOrdner.UseVisualStyleBackColor = True
        '
        'but_schliessen
        '
        Me.but_schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_schliessen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_schliessen.Location = New System.Drawing.Point(421, 629)
        Me.but_schliessen.Name = "but_schliessen"
        Me.but_schliessen.Size = New System.Drawing.Size(120, 23)
        Me.but_schliessen.TabIndex = 5
        Me.but_schliessen.Text = "Schließen"
        Me.but_schliessen.UseVisualStyleBackColor = True
        '
        'but_zipDateiWahl
        '
        Me.but_zipDateiWahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_zipDateiWahl.Location = New System.Drawing.Point(456, 23)
        Me.but_zipDateiWahl.Name = "but_zipDateiWahl"
        Me.but_zipDateiWahl.Size = New System.Drawing.Size(75, 23)
        Me.but_zipDateiWahl.TabIndex = 0
        Me.but_zipDateiWahl.Text = "wählen"
        Me.but_zipDateiWahl.UseVisualStyleBackColor = True
        '
        'Lbl_ZipPfadDatei
        '
        Me.Lbl_ZipPfadDatei.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_ZipPfadDatei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_ZipPfadDatei.Location = New System.Drawing.Point(5, 23)
        Me.Lbl_ZipPfadDatei.Name = "Lbl_ZipPfadDatei"
        Me.Lbl_ZipPfadDatei.Size = New System.Drawing.Size(448, 23)
        Me.Lbl_ZipPfadDatei.TabIndex = 13
        Me.Lbl_ZipPfadDatei.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Versionspruefung
        '
        Me.Label_Versionspruefung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Versionspruefung.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Versionspruefung.Location = New System.Drawing.Point(2, 20)
        Me.Label_Versionspruefung.Name = "Label_Versionspruefung"
        Me.Label_Versionspruefung.Padding = New System.Windows.Forms.Padding(5)
        Me.Label_Versionspruefung.Size = New System.Drawing.Size(532, 141)
        Me.Label_Versionspruefung.TabIndex = 24
        Me.Label_Versionspruefung.Text = resources.GetString("Label_Versionspruefung.Text")
        '
        'Label_DBName
        '
        Me.Label_DBName.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_DBName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DBName.Location = New System.Drawing.Point(2, 20)
        Me.Label_DBName.Name = "Label_DBName"
        Me.Label_DBName.Padding = New System.Windows.Forms.Padding(5)
        Me.Label_DBName.Size = New System.Drawing.Size(532, 102)
        Me.Label_DBName.TabIndex = 25
        '
        'GroupControlName
        '
        Me.GroupControlName.Controls.Add(Me.PanelDBName)
        Me.GroupControlName.Controls.Add(Me.Label_DBName)
        Me.GroupControlName.Location = New System.Drawing.Point(5, 110)
        Me.GroupControlName.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlName.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlName.Name = "GroupControlName"
        Me.GroupControlName.Size = New System.Drawing.Size(536, 187)
        Me.GroupControlName.TabIndex = 1
        Me.GroupControlName.Text = "Datenbank-Name"
        Me.GroupControlName.Visible = False
        '
        'PanelDBName
        '
        Me.PanelDBName.Controls.Add(Me.Lbl_Name)
        Me.PanelDBName.Controls.Add(Me.but_DBWahl)
        Me.PanelDBName.Controls.Add(Me.Label4)
        Me.PanelDBName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelDBName.Location = New System.Drawing.Point(2, 113)
        Me.PanelDBName.Name = "PanelDBName"
        Me.PanelDBName.Size = New System.Drawing.Size(532, 72)
        Me.PanelDBName.TabIndex = 29
        '
        'Lbl_Name
        '
        Me.Lbl_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_Name.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Name.Location = New System.Drawing.Point(6, 42)
        Me.Lbl_Name.Name = "Lbl_Name"
        Me.Lbl_Name.Size = New System.Drawing.Size(402, 23)
        Me.Lbl_Name.TabIndex = 29
        Me.Lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'but_DBWahl
        '
        Me.but_DBWahl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_DBWahl.Location = New System.Drawing.Point(413, 42)
        Me.but_DBWahl.Name = "but_DBWahl"
        Me.but_DBWahl.Size = New System.Drawing.Size(116, 23)
        Me.but_DBWahl.TabIndex = 0
        Me.but_DBWahl.Text = "Datenbank festlegen"
        Me.but_DBWahl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_DBWahl.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(526, 33)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Wählen Sie eine bestehende Datenbank aus, die durch die Importdatei ersetzt wird" & _
            " oder erfassen Sie den Namen für eine neue Datenbank."
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label_Versionspruefung)
        Me.GroupControl1.Location = New System.Drawing.Point(5, 301)
        Me.GroupControl1.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(536, 163)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Versionsprüfung"
        Me.GroupControl1.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Lbl_ZipPfadDatei)
        Me.GroupControl3.Controls.Add(Me.but_zipDateiWahl)
        Me.GroupControl3.Location = New System.Drawing.Point(5, 53)
        Me.GroupControl3.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(536, 51)
        Me.GroupControl3.TabIndex = 0
        Me.GroupControl3.Text = "Importdatei (ZIP)"
        '
        'LabelDatum
        '
        Me.LabelDatum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDatum.Location = New System.Drawing.Point(2, 70)
        Me.LabelDatum.Name = "LabelDatum"
        Me.LabelDatum.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelDatum.Size = New System.Drawing.Size(532, 61)
        Me.LabelDatum.TabIndex = 24
        '
        'GroupControlDatum
        '
        Me.GroupControlDatum.Controls.Add(Me.lbl_DatumDBAlt)
        Me.GroupControlDatum.Controls.Add(Me.lbl_DatumImportDB)
        Me.GroupControlDatum.Controls.Add(Me.Label3)
        Me.GroupControlDatum.Controls.Add(Me.Label1)
        Me.GroupControlDatum.Controls.Add(Me.LabelDatum)
        Me.GroupControlDatum.Location = New System.Drawing.Point(5, 470)
        Me.GroupControlDatum.LookAndFeel.SkinName = "iMaginary"
        Me.GroupControlDatum.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GroupControlDatum.Name = "GroupControlDatum"
        Me.GroupControlDatum.Size = New System.Drawing.Size(536, 133)
        Me.GroupControlDatum.TabIndex = 3
        Me.GroupControlDatum.Text = "Datum letzte Änderung"
        Me.GroupControlDatum.Visible = False
        '
        'lbl_DatumDBAlt
        '
        Me.lbl_DatumDBAlt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DatumDBAlt.Location = New System.Drawing.Point(185, 43)
        Me.lbl_DatumDBAlt.Name = "lbl_DatumDBAlt"
        Me.lbl_DatumDBAlt.Size = New System.Drawing.Size(300, 13)
        Me.lbl_DatumDBAlt.TabIndex = 28
        '
        'lbl_DatumImportDB
        '
        Me.lbl_DatumImportDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DatumImportDB.Location = New System.Drawing.Point(185, 24)
        Me.lbl_DatumImportDB.Name = "lbl_DatumImportDB"
        Me.lbl_DatumImportDB.Size = New System.Drawing.Size(297, 13)
        Me.lbl_DatumImportDB.TabIndex = 27
        Me.lbl_DatumImportDB.Text = "Datum"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 15)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "der zu überschreibenden DB:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 15)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "der Import-Datenbank:"
        '
        'LabelHinweis
        '
        Me.LabelHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHinweis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelHinweis.Location = New System.Drawing.Point(7, 607)
        Me.LabelHinweis.Name = "LabelHinweis"
        Me.LabelHinweis.Size = New System.Drawing.Size(534, 13)
        Me.LabelHinweis.TabIndex = 31
        '
        'Form_DBImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(546, 658)
        Me.Controls.Add(Me.LabelHinweis)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControlDatum)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControlName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.but_ImportStarten)
        Me.Controls.Add(Me.but_ImportOrdner)
        Me.Controls.Add(Me.but_schliessen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_DBImport"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Datenbankimport"
        CType(Me.GroupControlName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlName.ResumeLayout(False)
        Me.PanelDBName.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GroupControlDatum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControlDatum.ResumeLayout(False)
        Me.GroupControlDatum.PerformLayout()
        CType(Me.StyleController1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents but_ImportStarten As System.Windows.Forms.Button
    Friend WithEvents but_ImportOrdner As System.Windows.Forms.Button
    Friend WithEvents but_schliessen As System.Windows.Forms.Button
    Friend WithEvents but_zipDateiWahl As System.Windows.Forms.Button
    Friend WithEvents Lbl_ZipPfadDatei As System.Windows.Forms.Label
    Friend WithEvents Label_Versionspruefung As System.Windows.Forms.Label
    Friend WithEvents Label_DBName As System.Windows.Forms.Label
    Friend WithEvents GroupControlName As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelDBName As System.Windows.Forms.Panel
    Friend WithEvents but_DBWahl As System.Windows.Forms.Button
    Friend WithEvents Lbl_Name As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelDatum As System.Windows.Forms.Label
    Friend WithEvents GroupControlDatum As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DatumDBAlt As System.Windows.Forms.Label
    Friend WithEvents lbl_DatumImportDB As System.Windows.Forms.Label
    Friend WithEvents StyleController1 As DevExpress.XtraEditors.StyleController
    Friend WithEvents LabelHinweis As System.Windows.Forms.Label
End Class
