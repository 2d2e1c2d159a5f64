' Stand-in for DevExpress.Utils, DevExpress.LookAndFeel and DevExpress.Skins (DevExpress WinForms):
' tooltips over a WinForms ToolTip; appearance, look-and-feel and skin settings are kept and do nothing more.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum ToolTipLocation
        [Default]
        LeftBottom
        TopLeft
        TopCenter
    End Enum

    Public Enum ToolTipIconType
        None
        Hand
    End Enum

    Public Enum ToolTipType
        [Default]
        Standard
        SuperTip
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum Locations
        [Default]
        Top
        Bottom
        Left
        Right
    End Enum

    Public Enum GroupElementLocation
        [Default]
        BeforeText
        AfterText
    End Enum

    <Serializable()>
    Public Class ImageCollectionStreamer
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Public Property WordWrap As WordWrap
    End Class

    ' Font, colours and image of an element; where it belongs to a control, they go to that control.
    Public Class AppearanceObject
        Private ReadOnly _owner As Control
        Private _font As Font
        Private _foreColor As Color
        Private _backColor As Color
        Private _image As Image
        Private _imageAlign As ContentAlignment = ContentAlignment.MiddleCenter

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        Public Property GradientMode As Drawing2D.LinearGradientMode

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                If _owner IsNot Nothing AndAlso value IsNot Nothing Then _owner.Font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(value As Color)
                _foreColor = value
                If _owner IsNot Nothing Then _owner.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                If _owner IsNot Nothing AndAlso value.A = 255 Then _owner.BackColor = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                If TypeOf _owner Is Label Then DirectCast(_owner, Label).Image = value
                If TypeOf _owner Is ButtonBase Then DirectCast(_owner, ButtonBase).Image = value
            End Set
        End Property

        Public Property ImageAlign As ContentAlignment
            Get
                Return _imageAlign
            End Get
            Set(value As ContentAlignment)
                _imageAlign = value
                If TypeOf _owner Is Label Then DirectCast(_owner, Label).ImageAlign = value
                If TypeOf _owner Is ButtonBase Then DirectCast(_owner, ButtonBase).ImageAlign = value
            End Set
        End Property
    End Class

    Public MustInherit Class BaseToolTipItem
        Public Property Text As String
        Public Property LeftIndent As Integer
        Public Property Image As Image
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipSeparatorItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits ObjectModel.Collection(Of BaseToolTipItem)
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New ToolTipItemCollection

        ''' <summary>
        ''' Here a super tip becomes plain text: the non-empty item texts, one per line. DevExpress
        ''' draws the items with their own title styling, separators, images and appearance.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return String.Join(vbCrLf, Items.Where(Function(i) Not String.IsNullOrEmpty(i.Text)).Select(Function(i) i.Text))
        End Function
    End Class

    ' Shows the texts given for controls through a WinForms ToolTip.
    Public Class ToolTipController
        Inherits Component

        Private ReadOnly _tip As New ToolTip
        Private _hintWindow As IWin32Window

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' These four are only stored in this stub. In DevExpress they change how the tip window
        ''' looks and behaves.
        ''' </summary>
        Public Property Rounded As Boolean
        Public Property CloseOnClick As DefaultBoolean
        Public Property ToolTipLocation As ToolTipLocation
        Public Property ToolTipType As ToolTipType

        Public Property AutoPopDelay As Integer
            Get
                Return _tip.AutoPopDelay
            End Get
            Set(value As Integer)
                _tip.AutoPopDelay = value
            End Set
        End Property

        Public Property InitialDelay As Integer
            Get
                Return _tip.InitialDelay
            End Get
            Set(value As Integer)
                _tip.InitialDelay = value
            End Set
        End Property

        Public Property ReshowDelay As Integer
            Get
                Return _tip.ReshowDelay
            End Get
            Set(value As Integer)
                _tip.ReshowDelay = value
            End Set
        End Property

        Public Sub SetToolTip(control As Control, text As String)
            _tip.SetToolTip(control, text)
        End Sub

        Public Sub SetSuperTip(control As Control, tip As SuperToolTip)
            _tip.SetToolTip(control, If(tip Is Nothing, Nothing, tip.ToString()))
        End Sub

        ''' <summary>
        ''' The control is ignored. The one WinForms ToolTip has a single title, so the last title
        ''' set shows over every control's tip, whereas DevExpress keeps a title per control.
        ''' </summary>
        Public Sub SetTitle(control As Control, title As String)
            _tip.ToolTipTitle = title
        End Sub

        ''' <summary>
        ''' Empty in this stub, so no icon ever shows; DevExpress sets the icon of that control's
        ''' tip.
        ''' </summary>
        Public Sub SetToolTipIconType(control As Control, type As ToolTipIconType)
        End Sub

        Public Sub ShowHint(text As String)
            Dim f As Form = Form.ActiveForm
            If f Is Nothing Then Exit Sub
            HideHint()
            _hintWindow = f
            Dim p As Point = f.PointToClient(Cursor.Position)
            _tip.Show(text, f, p.X + 16, p.Y + 16)
        End Sub

        Public Sub HideHint()
            If _hintWindow IsNot Nothing Then _tip.Hide(_hintWindow)
            _hintWindow = Nothing
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Public Sub New()
        End Sub

        Public Sub New(owner As Object)
        End Sub

        Public Property SkinName As String
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property UseWindowsXPTheme As Boolean
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

    Public NotInheritable Class LookAndFeelHelper
        Public Shared Sub ForceDefaultLookAndFeelChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.Skins

    Public NotInheritable Class SkinManager
        ''' <summary>
        ''' Does nothing here, so forms keep the Windows title bar and borders; DevExpress draws
        ''' them in the current skin.
        ''' </summary>
        Public Shared Sub EnableFormSkins()
        End Sub
    End Class

End Namespace
