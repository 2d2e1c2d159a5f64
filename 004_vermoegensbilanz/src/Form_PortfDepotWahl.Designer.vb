<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_PortfDepotWahl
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
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckedComboBoxEditDepots = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.CheckedComboBoxEditPortfolios = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.but_Abbrechen = New System.Windows.Forms.Button()
        Me.but_OK = New System.Windows.Forms.Button()
        Me.rad_Depots = New System.Windows.Forms.RadioButton()
        Me.rad_Portfolio = New System.Windows.Forms.RadioButton()
        Me.LiV_Liste = New System.Windows.Forms.ListView()
        Me.but_alle = New System.Windows.Forms.Button()
        Me.but_keine = New System.Windows.Forms.Button()
        CType(Me.CheckedComboBoxEditDepots.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckedComboBoxEditPortfolios.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(407, 41)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 16)
        Me.Label14.TabIndex = 438
        Me.Label14.Text = "Depots:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(407, 94)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 16)
        Me.Label18.TabIndex = 439
        Me.Label18.Text = "Portfolios:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckedComboBoxEditDepots
        '
        Me.CheckedComboBoxEditDepots.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckedComboBoxEditDepots.EditValue = ""
        Me.CheckedComboBoxEditDepots.Location = New System.Drawing.Point(410, 60)
        Me.CheckedComboBoxEditDepots.Name = "CheckedComboBoxEditDepots"
        Me.CheckedComboBoxEditDepots.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedComboBoxEditDepots.Properties.Appearance.Options.UseFont = True
        Me.CheckedComboBoxEditDepots.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedComboBoxEditDepots.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CheckedComboBoxEditDepots.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CheckedComboBoxEditDepots.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CheckedComboBoxEditDepots.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem(Nothing)})
        Me.CheckedComboBoxEditDepots.Properties.LookAndFeel.SkinName = "Blue"
        Me.CheckedComboBoxEditDepots.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CheckedComboBoxEditDepots.Properties.PopupFormMinSize = New System.Drawing.Size(400, 150)
        Me.CheckedComboBoxEditDepots.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.LiveResize
        Me.CheckedComboBoxEditDepots.Properties.SeparatorChar = Global.Microsoft.VisualBasic.ChrW(59)
        Me.CheckedComboBoxEditDepots.Properties.ShowPopupCloseButton = False
        Me.CheckedComboBoxEditDepots.Size = New System.Drawing.Size(248, 19)
        Me.CheckedComboBoxEditDepots.TabIndex = 437
        '
        'CheckedComboBoxEditPortfolios
        '
        Me.CheckedComboBoxEditPortfolios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckedComboBoxEditPortfolios.EditValue = ""
        Me.CheckedComboBoxEditPortfolios.Location = New System.Drawing.Point(410, 113)
        Me.CheckedComboBoxEditPortfolios.Name = "CheckedComboBoxEditPortfolios"
        Me.CheckedComboBoxEditPortfolios.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedComboBoxEditPortfolios.Properties.Appearance.Options.UseFont = True
        Me.CheckedComboBoxEditPortfolios.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedComboBoxEditPortfolios.Properties.AppearanceDropDown.Options.UseFont = True
        Me.CheckedComboBoxEditPortfolios.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.CheckedComboBoxEditPortfolios.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CheckedComboBoxEditPortfolios.Properties.LookAndFeel.SkinName = "Blue"
        Me.CheckedComboBoxEditPortfolios.Properties.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.CheckedComboBoxEditPortfolios.Properties.PopupFormMinSize = New System.Drawing.Size(300, 150)
        Me.CheckedComboBoxEditPortfolios.Properties.PopupResizeMode = DevExpress.XtraEditors.Controls.ResizeMode.FrameResize
        Me.CheckedComboBoxEditPortfolios.Properties.ShowPopupCloseButton = False
        Me.CheckedComboBoxEditPortfolios.Size = New System.Drawing.Size(248, 19)
        Me.CheckedComboBoxEditPortfolios.TabIndex = 436
        '
        'but_Abbrechen
        '
        Me.but_Abbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_Abbrechen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_Abbrechen.Location = New System.Drawing.Point(424, 226)
        Me.but_Abbrechen.Name = "but_Abbrechen"
        Me.but_Abbrechen.Size = New System.Drawing.Size(81, 25)
        Me.but_Abbrechen.TabIndex = 440
        Me.but_Abbrechen.Text = "Abbrechen"
        Me.but_Abbrechen.UseVisualStyleBackColor = True
        '
        'but_OK
        '
        Me.but_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_OK.Location = New System.Drawing.Point(331, 226)
        Me.but_OK.Name = "but_OK"
        Me.but_OK.Size = New System.Drawing.Size(87, 25)
        Me.but_OK.TabIndex = 2
        Me.but_OK.Text = " OK"
        Me.but_OK.UseVisualStyleBackColor = True
        '
        'rad_Depots
        '
        Me.rad_Depots.AutoSize = True
        Me.rad_Depots.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Depots.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Depots.Location = New System.Drawing.Point(12, 12)
        Me.rad_Depots.Name = "rad_Depots"
        Me.rad_Depots.Size = New System.Drawing.Size(65, 19)
        Me.rad_Depots.TabIndex = 1
        Me.rad_Depots.Text = "Depots"
        Me.rad_Depots.UseVisualStyleBackColor = True
        '
        'rad_Portfolio
        '
        Me.rad_Portfolio.AutoSize = True
        Me.rad_Portfolio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rad_Portfolio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rad_Portfolio.Location = New System.Drawing.Point(108, 12)
        Me.rad_Portfolio.Name = "rad_Portfolio"
        Me.rad_Portfolio.Size = New System.Drawing.Size(80, 19)
        Me.rad_Portfolio.TabIndex = 1
        Me.rad_Portfolio.Text = "Portfolios"
        Me.rad_Portfolio.UseVisualStyleBackColor = True
        '
        'LiV_Liste
        '
        Me.LiV_Liste.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LiV_Liste.CheckBoxes = True
        Me.LiV_Liste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LiV_Liste.FullRowSelect = True
        Me.LiV_Liste.HideSelection = False
        Me.LiV_Liste.Location = New System.Drawing.Point(0, 41)
        Me.LiV_Liste.Name = "LiV_Liste"
        Me.LiV_Liste.Size = New System.Drawing.Size(515, 179)
        Me.LiV_Liste.TabIndex = 3
        Me.LiV_Liste.UseCompatibleStateImageBehavior = False
        Me.LiV_Liste.View = System.Windows.Forms.View.Details
        '
        'but_alle
        '
        Me.but_alle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_alle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_alle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_alle.Location = New System.Drawing.Point(12, 226)
        Me.but_alle.Name = "but_alle"
        Me.but_alle.Size = New System.Drawing.Size(70, 25)
        Me.but_alle.TabIndex = 441
        Me.but_alle.Text = "alle wählen"
        Me.but_alle.UseVisualStyleBackColor = True
        '
        'but_keine
        '
        Me.but_keine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but_keine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.but_keine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.but_keine.Location = New System.Drawing.Point(88, 226)
        Me.but_keine.Name = "but_keine"
        Me.but_keine.Size = New System.Drawing.Size(80, 25)
        Me.but_keine.TabIndex = 442
        Me.but_keine.Text = "alle abwählen"
        Me.but_keine.UseVisualStyleBackColor = True
        '
        'Form_PortfDepotWahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 257)
        Me.Controls.Add(Me.but_keine)
        Me.Controls.Add(Me.but_alle)
        Me.Controls.Add(Me.but_OK)
        Me.Controls.Add(Me.LiV_Liste)
        Me.Controls.Add(Me.but_Abbrechen)
        Me.Controls.Add(Me.rad_Depots)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.rad_Portfolio)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.CheckedComboBoxEditDepots)
        Me.Controls.Add(Me.CheckedComboBoxEditPortfolios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_PortfDepotWahl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Wahl  Portfolio, Depot"
        CType(Me.CheckedComboBoxEditDepots.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckedComboBoxEditPortfolios.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CheckedComboBoxEditDepots As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents CheckedComboBoxEditPortfolios As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents but_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents but_OK As System.Windows.Forms.Button
    Friend WithEvents rad_Depots As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Portfolio As System.Windows.Forms.RadioButton
    Friend WithEvents LiV_Liste As System.Windows.Forms.ListView
    Friend WithEvents but_alle As System.Windows.Forms.Button
    Friend WithEvents but_keine As System.Windows.Forms.Button
End Class
