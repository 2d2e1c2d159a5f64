' Stand-in for DevExpress.XtraEditors (DevExpress WinForms editors): each editor is the WinForms control
' that does the same (XtraForm = Form, SimpleButton = Button, LabelControl = Label, PanelControl/GroupControl =
' Panel with border and caption, DateEdit = DateTimePicker, ...); look-and-feel settings are kept only.
Imports System.ComponentModel
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default]
        None
        Horizontal
        Vertical
    End Enum

    Public Enum LineLocation
        [Default]
        Top
        Bottom
        Left
        Right
        Center
    End Enum

    Public Class XtraForm
        Inherits System.Windows.Forms.Form

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel(Me)
    End Class

    Public Class StyleController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A panel with a border (none for NoBorder).
    Public Class PanelControl
        Inherits System.Windows.Forms.Panel
        Implements ISupportInitialize

        Private _borderStyle As BorderStyles = BorderStyles.Default

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel(Me)

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' A panel with a caption bar on top (Text) above its client area.
    Public Class GroupControl
        Inherits PanelControl

        Private _showCaption As Boolean = True
        Private _captionImage As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public ReadOnly Property AppearanceCaption As New AppearanceObject
        Public Property CaptionImageLocation As GroupElementLocation
        ''' <summary>
        ''' CaptionLocation is only stored, and OnPaint always draws the caption along the top. A
        ''' DevExpress GroupControl can place its caption on any side of the panel.
        ''' </summary>
        Public Property CaptionLocation As Locations

        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value
                PerformLayout()
                Invalidate()
            End Set
        End Property

        Public Property CaptionImage As Image
            Get
                Return _captionImage
            End Get
            Set(value As Image)
                _captionImage = value
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property CaptionFont As Font
            Get
                Return If(AppearanceCaption.Font, Font)
            End Get
        End Property

        Private ReadOnly Property CaptionHeight As Integer
            Get
                If Not _showCaption Then Return 0
                Return Math.Max(CaptionFont.Height, If(_captionImage Is Nothing, 0, _captionImage.Height)) + 6
            End Get
        End Property

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r As Rectangle = MyBase.DisplayRectangle
                Dim h As Integer = CaptionHeight
                Return New Rectangle(r.X, r.Y + h, r.Width, Math.Max(0, r.Height - h))
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not _showCaption Then Exit Sub
            Dim r As New Rectangle(0, 0, ClientSize.Width, CaptionHeight)
            Using b As New SolidBrush(ControlPaint.Dark(BackColor, 0.05F))
                e.Graphics.FillRectangle(b, r)
            End Using
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, r.Bottom - 1, r.Right, r.Bottom - 1)
            Dim x As Integer = 4
            If _captionImage IsNot Nothing AndAlso CaptionImageLocation <> GroupElementLocation.AfterText Then
                e.Graphics.DrawImage(_captionImage, x, (r.Height - _captionImage.Height) \ 2)
                x += _captionImage.Width + 4
            End If
            Dim fore As Color = If(AppearanceCaption.ForeColor.IsEmpty, ForeColor, AppearanceCaption.ForeColor)
            TextRenderer.DrawText(e.Graphics, Text, CaptionFont, New Rectangle(x, 0, r.Width - x, r.Height), fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            If _captionImage IsNot Nothing AndAlso CaptionImageLocation = GroupElementLocation.AfterText Then
                x += TextRenderer.MeasureText(Text, CaptionFont).Width + 4
                e.Graphics.DrawImage(_captionImage, x, (r.Height - _captionImage.Height) \ 2)
            End If
        End Sub
    End Class

    ' A label; AutoSizeMode None keeps the designer's size; LineVisible draws a line at LineLocation.
    Public Class LabelControl
        Inherits System.Windows.Forms.Label

        Private _autoSizeMode As LabelAutoSizeMode = LabelAutoSizeMode.Default
        Private _lineVisible As Boolean
        Private _lineLocation As LineLocation = LineLocation.Default
        Private _lineColor As Color = Color.Empty

        Public Sub New()
            Appearance = New AppearanceObject(Me)
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel(Me)
        Public Property SuperTip As SuperToolTip

        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                ' Vertical turns AutoSize off here, so the label keeps a fixed size. A DevExpress
                ' LabelControl in Vertical mode keeps its width but grows its height to fit the
                ' wrapped text.
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property

        Public Property LineVisible As Boolean
            Get
                Return _lineVisible
            End Get
            Set(value As Boolean)
                _lineVisible = value
                Invalidate()
            End Set
        End Property

        Public Property LineLocation As LineLocation
            Get
                Return _lineLocation
            End Get
            Set(value As LineLocation)
                _lineLocation = value
                Invalidate()
            End Set
        End Property

        Public Property LineColor As Color
            Get
                Return _lineColor
            End Get
            Set(value As Color)
                _lineColor = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not _lineVisible Then Exit Sub
            Using p As New Pen(If(_lineColor.IsEmpty, SystemColors.ControlDark, _lineColor))
                Select Case _lineLocation
                    Case LineLocation.Top
                        e.Graphics.DrawLine(p, 0, 0, ClientSize.Width, 0)
                    Case LineLocation.Bottom
                        e.Graphics.DrawLine(p, 0, ClientSize.Height - 1, ClientSize.Width, ClientSize.Height - 1)
                    Case Else
                        Dim w As Integer = TextRenderer.MeasureText(Text, Font).Width + 4
                        Dim y As Integer = ClientSize.Height \ 2
                        If w < ClientSize.Width Then e.Graphics.DrawLine(p, w, y, ClientSize.Width, y)
                End Select
            End Using
        End Sub
    End Class

    Public Class SimpleButton
        Inherits System.Windows.Forms.Button

        Public Sub New()
            Appearance = New AppearanceObject(Me)
        End Sub

        Public Shadows ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel(Me)
        Public Property ButtonStyle As BorderStyles
    End Class

    Public Class HScrollBar
        Inherits System.Windows.Forms.HScrollBar
    End Class

    ' A progress bar whose Properties (minimum, maximum, step) are the bar's own.
    Public Class ProgressBarControl
        Inherits System.Windows.Forms.ProgressBar

        Public Sub New()
            Properties = New RepositoryItemProgressBar(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Dim n As Integer = If(v Is Nothing OrElse IsDBNull(v), Minimum, CInt(v))
                Value = Math.Max(Minimum, Math.Min(Maximum, n))
            End Set
        End Property
    End Class

    ' A drop-down list of the items; EditValue is the text of the checked items.
    Public Class CheckedComboBoxEdit
        Inherits System.Windows.Forms.ComboBox

        Public Sub New()
            Properties = New RepositoryItemCheckedComboBoxEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckedComboBoxEdit

        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                ' Setting EditValue here only replaces the combo box text. It checks no item, and
                ' SeparatorChar goes unused. A DevExpress CheckedComboBoxEdit splits the value at
                ' the separator and checks the items it names.
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    ' A date editor; EditValue Nothing leaves the date unchecked. F4 opens the popup calendar.
    Public Class DateEdit
        Inherits System.Windows.Forms.DateTimePicker

        Private _properties As RepositoryItemDateEdit

        Public Sub New()
            Format = DateTimePickerFormat.Short
            ' In this stub a null date is shown as an unchecked check box. A DevExpress DateEdit
            ' has no check box and shows empty text when EditValue is null.
            ShowCheckBox = True
        End Sub

        Public Overridable ReadOnly Property EditorTypeName As String
            Get
                Return "DateEdit"
            End Get
        End Property

        ' The repository item registered for EditorTypeName (Registrator), else a RepositoryItemDateEdit.
        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                If _properties Is Nothing Then
                    Dim info As Registrator.EditorClassInfo = Registrator.EditorRegistrationInfo.Default.Editors(EditorTypeName)
                    _properties = If(info Is Nothing, New RepositoryItemDateEdit, CType(Activator.CreateInstance(info.PropertiesType), RepositoryItemDateEdit))
                End If
                Return _properties
            End Get
        End Property

        Public Property EditValue As Object
            Get
                If ShowCheckBox AndAlso Not Checked Then Return Nothing
                Return Value
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    Checked = False
                Else
                    Value = CDate(v)
                    Checked = True
                End If
            End Set
        End Property

        Protected Overridable Function CreatePopupForm() As PopupBaseForm
            Return New VistaPopupDateEditForm(Me)
        End Function

        Public Sub ShowPopup()
            Dim f As PopupBaseForm = CreatePopupForm()
            f.Location = PointToScreen(New Point(0, Height))
            f.Show(FindForm())
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.F4 Then
                ShowPopup()
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Registrator

    Public Class EditorClassInfo
        ''' <summary>
        ''' Every argument after propertiesType is dropped here. DevExpress's EditorClassInfo keeps
        ''' them, such as the view info type and the painter.
        ''' </summary>
        Public Sub New(name As String, editorType As Type, propertiesType As Type, ParamArray rest As Object())
            Me.Name = name
            Me.EditorType = editorType
            Me.PropertiesType = propertiesType
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property EditorType As Type
        Public ReadOnly Property PropertiesType As Type
    End Class

    Public Class EditorClassInfoCollection
        Inherits ObjectModel.KeyedCollection(Of String, EditorClassInfo)

        Protected Overrides Function GetKeyForItem(item As EditorClassInfo) As String
            Return item.Name
        End Function

        Public Shadows ReadOnly Property Item(name As String) As EditorClassInfo
            Get
                Return If(Contains(name), MyBase.Item(name), Nothing)
            End Get
        End Property
    End Class

    Public Class EditorRegistrationInfo
        Public Shared ReadOnly Property [Default] As New EditorRegistrationInfo
        Public ReadOnly Property Editors As New EditorClassInfoCollection
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property BorderStyle As BorderStyles

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Private ReadOnly _bar As System.Windows.Forms.ProgressBar

        Public Sub New(bar As System.Windows.Forms.ProgressBar)
            _bar = bar
        End Sub

        Public Property PercentView As Boolean
        Public Property ProgressViewStyle As ProgressViewStyle

        Public Property Minimum As Integer
            Get
                Return _bar.Minimum
            End Get
            Set(value As Integer)
                _bar.Minimum = value
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _bar.Maximum
            End Get
            Set(value As Integer)
                _bar.Maximum = value
            End Set
        End Property

        Public Property [Step] As Integer
            Get
                Return _bar.Step
            End Get
            Set(value As Integer)
                _bar.Step = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItem

        Public Sub New(owner As System.Windows.Forms.ComboBox)
            Items = New CheckedListBoxItemCollection(owner)
        End Sub

        Public ReadOnly Property AppearanceDropDown As New AppearanceObject
        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public ReadOnly Property Items As CheckedListBoxItemCollection
        Public Property PopupFormMinSize As Size
        Public Property PopupResizeMode As ResizeMode
        Public Property SeparatorChar As Char = ","c
        Public Property ShowPopupCloseButton As Boolean = True
    End Class

    Public Class MaskProperties
        Public Property MaskType As Mask.MaskType
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItem

        Public ReadOnly Property Mask As New MaskProperties
        Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default

        Public Overridable Function IsVistaDisplayModeInternal() As Boolean
            Return VistaDisplayMode = DefaultBoolean.True
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
        Flat
        HotFlat
        UltraFlat
        Style3D
        Office2003
    End Enum

    Public Enum ButtonPredefines
        Ellipsis
        Combo
        DropDown
    End Enum

    Public Enum ResizeMode
        [Default]
        LiveResize
        FrameResize
    End Enum

    Public Enum ProgressViewStyle
        [Default]
        Solid
        Broken
    End Enum

    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public ReadOnly Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits ObjectModel.Collection(Of EditorButton)

        Public Sub AddRange(buttons As EditorButton())
            For Each b As EditorButton In buttons
                Add(b)
            Next
        End Sub
    End Class

    Public Class CheckedListBoxItem
        Public Sub New(value As Object)
            Me.Value = value
        End Sub

        Public Property Value As Object
        Public Property CheckState As CheckState

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString())
        End Function
    End Class

    ' The items, also listed in the owner's drop-down (items without a value are left out of it).
    Public Class CheckedListBoxItemCollection
        Inherits ObjectModel.Collection(Of CheckedListBoxItem)

        Private ReadOnly _owner As System.Windows.Forms.ComboBox

        Public Sub New(owner As System.Windows.Forms.ComboBox)
            _owner = owner
        End Sub

        Public Sub AddRange(items As CheckedListBoxItem())
            For Each i As CheckedListBoxItem In items
                ' Only AddRange copies items into the owner's drop-down list. An item added one at
                ' a time with Add stays out of the list. In DevExpress, every item in the
                ' collection is shown in the popup.
                Add(i)
                If i.Value IsNot Nothing Then _owner.Items.Add(i)
            Next
        End Sub
    End Class

    ' The calendar of a date editor's popup: a month calendar with an OK button.
    Public Class DateEditCalendar
        Inherits System.Windows.Forms.Panel

        Private ReadOnly _calendar As New MonthCalendar
        Private ReadOnly _ok As New System.Windows.Forms.Button

        Public Event OkClick As EventHandler

        Public Sub New(properties As RepositoryItemDateEdit, editDate As Object)
            _calendar.MaxSelectionCount = 1
            If editDate IsNot Nothing AndAlso Not IsDBNull(editDate) Then _calendar.SetDate(CDate(editDate))
            _ok.Text = "OK"
            _ok.Dock = DockStyle.Bottom
            AddHandler _ok.Click, Sub(s, e) RaiseEvent OkClick(Me, EventArgs.Empty)
            _calendar.Dock = DockStyle.Fill
            Controls.Add(_calendar)
            Controls.Add(_ok)
            Size = New Size(_calendar.Size.Width, _calendar.Size.Height + _ok.Height)
        End Sub

        Public ReadOnly Property DateTime As Date
            Get
                Return _calendar.SelectionStart
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        DateTime
        DateTimeAdvancingCaret
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Popup

    Public Class PopupBaseForm
        Inherits System.Windows.Forms.Form

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
        End Sub
    End Class

    ' The date editor's popup: shows CreateCalendar's calendar; OK takes its date into the editor.
    Public Class VistaPopupDateEditForm
        Inherits PopupBaseForm

        Private _calendar As DateEditCalendar

        Public Sub New(ownerEdit As DateEdit)
            Me.OwnerEdit = ownerEdit
        End Sub

        Public ReadOnly Property OwnerEdit As DateEdit

        Protected Overridable Function CreateCalendar() As DateEditCalendar
            Dim c As New DateEditCalendar(OwnerEdit.Properties, OwnerEdit.EditValue)
            AddHandler c.OkClick, AddressOf OnOkClick
            Return c
        End Function

        Protected Overrides Sub OnLoad(e As EventArgs)
            _calendar = CreateCalendar()
            _calendar.Dock = DockStyle.Fill
            ClientSize = _calendar.Size
            Controls.Add(_calendar)
            MyBase.OnLoad(e)
        End Sub

        Protected Overrides Sub OnDeactivate(e As EventArgs)
            MyBase.OnDeactivate(e)
            Close()
        End Sub

        Protected Sub OnOkClick(sender As Object, e As EventArgs)
            OwnerEdit.EditValue = _calendar.DateTime
            Close()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars

    Public Enum BarItemVisibility
        Always
        Never
        OnlyInCustomizing
        OnlyInRuntime
    End Enum

End Namespace

Namespace DevExpress.XtraBars.Alerter

    Public Class AlertControl
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraRichEdit

    ' A rich text editor; RtfText is the RichTextBox's Rtf.
    Public Class RichEditControl
        Inherits System.Windows.Forms.RichTextBox

        Public Property RtfText As String
            Get
                Return Rtf
            End Get
            Set(value As String)
                Rtf = value
            End Set
        End Property
    End Class

End Namespace
