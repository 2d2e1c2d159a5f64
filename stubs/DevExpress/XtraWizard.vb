' Stand-in for DevExpress.XtraWizard (DevExpress WinForms wizard): one page at a time with its title above and
' Back / Next (Finish on the last page) / Cancel below; raises SelectedPageChanging/-Changed, FinishClick, CancelClick.
Imports System.ComponentModel

Namespace DevExpress.XtraWizard

    Public Enum Direction
        Backward
        Forward
    End Enum

    Public Class BaseWizardPage
        Inherits System.Windows.Forms.Panel

        Private _allowNext As Boolean = True
        Friend Wizard As WizardControl

        Public Property AllowNext As Boolean
            Get
                Return _allowNext
            End Get
            Set(value As Boolean)
                _allowNext = value
                If Wizard IsNot Nothing Then Wizard.UpdateButtons()
            End Set
        End Property

        Friend Overridable ReadOnly Property Description As String
            Get
                Return ""
            End Get
        End Property
    End Class

    Public Class WizardPage
        Inherits BaseWizardPage

        Public Property DescriptionText As String = ""

        Friend Overrides ReadOnly Property Description As String
            Get
                Return DescriptionText
            End Get
        End Property
    End Class

    ' A page showing a text of its own (introduction or finish) and the proceed text below it.
    Public MustInherit Class TextWizardPage
        Inherits BaseWizardPage

        Private ReadOnly _label As New System.Windows.Forms.Label With {.Dock = DockStyle.Fill, .Padding = New Padding(12)}
        Private _proceedText As String = ""

        Public Sub New()
            Controls.Add(_label)
        End Sub

        Protected MustOverride ReadOnly Property MainText As String

        Public Property ProceedText As String
            Get
                Return _proceedText
            End Get
            Set(value As String)
                _proceedText = value
                ShowText()
            End Set
        End Property

        Protected Sub ShowText()
            _label.Text = MainText & vbCrLf & vbCrLf & _proceedText
        End Sub
    End Class

    Public Class WelcomeWizardPage
        Inherits TextWizardPage

        Private _introductionText As String = ""

        Public Property IntroductionText As String
            Get
                Return _introductionText
            End Get
            Set(value As String)
                _introductionText = value
                ShowText()
            End Set
        End Property

        Protected Overrides ReadOnly Property MainText As String
            Get
                Return _introductionText
            End Get
        End Property
    End Class

    Public Class CompletionWizardPage
        Inherits TextWizardPage

        Private _finishText As String = ""

        Public Property FinishText As String
            Get
                Return _finishText
            End Get
            Set(value As String)
                _finishText = value
                ShowText()
            End Set
        End Property

        Protected Overrides ReadOnly Property MainText As String
            Get
                Return _finishText
            End Get
        End Property
    End Class

    Public Class WizardPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
            Me.PrevPage = prevPage
            Me.Page = page
            Me.Direction = direction
        End Sub

        Public ReadOnly Property PrevPage As BaseWizardPage
        Public ReadOnly Property Page As BaseWizardPage
        Public ReadOnly Property Direction As Direction
    End Class

    Public Class WizardPageChangingEventArgs
        Inherits CancelEventArgs

        Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
            Me.PrevPage = prevPage
            Me.Page = page
            Me.Direction = direction
        End Sub

        Public ReadOnly Property PrevPage As BaseWizardPage
        Public Property Page As BaseWizardPage
        Public ReadOnly Property Direction As Direction
    End Class

    Public Delegate Sub WizardPageChangedEventHandler(sender As Object, e As WizardPageChangedEventArgs)
    Public Delegate Sub WizardPageChangingEventHandler(sender As Object, e As WizardPageChangingEventArgs)

    Public Class WizardPageCollection
        Inherits ObjectModel.Collection(Of BaseWizardPage)

        Private ReadOnly _wizard As WizardControl

        Public Sub New(wizard As WizardControl)
            _wizard = wizard
        End Sub

        Public Sub AddRange(pages As BaseWizardPage())
            For Each p As BaseWizardPage In pages
                p.Wizard = _wizard
                Add(p)
            Next
            _wizard.ShowPage(If(Count > 0, Item(0), Nothing))
        End Sub
    End Class

    Public Class WizardControl
        Inherits System.Windows.Forms.Panel
        Implements ISupportInitialize

        Private ReadOnly _header As New System.Windows.Forms.Label With {.Dock = DockStyle.Top, .Height = 56, .Padding = New Padding(8), .BackColor = SystemColors.Window}
        Private ReadOnly _buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 38, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(4)}
        Private ReadOnly _cancel As New System.Windows.Forms.Button With {.Text = "Cancel", .AutoSize = True}
        Private ReadOnly _next As New System.Windows.Forms.Button With {.Text = "Next >", .AutoSize = True}
        Private ReadOnly _back As New System.Windows.Forms.Button With {.Text = "< Back", .AutoSize = True}
        Private ReadOnly _help As New System.Windows.Forms.Button With {.Text = "Help", .AutoSize = True, .Visible = False}
        Private _selectedPage As BaseWizardPage
        Private _nextText As String = "Next >"
        Private _finishText As String = "Finish"

        Public Event SelectedPageChanging As WizardPageChangingEventHandler
        Public Event SelectedPageChanged As WizardPageChangedEventHandler
        Public Event FinishClick As CancelEventHandler
        Public Event CancelClick As CancelEventHandler

        Public Sub New()
            Pages = New WizardPageCollection(Me)
            Dock = DockStyle.Fill
            _buttons.Controls.AddRange(New Control() {_cancel, _next, _back, _help})
            MyBase.Controls.Add(_header)
            MyBase.Controls.Add(_buttons)
            AddHandler _back.Click, Sub(s, e) Navigate(Direction.Backward)
            AddHandler _next.Click, AddressOf NextOrFinish
            ' In this stub, a Cancel click only raises CancelClick with a new CancelEventArgs and
            ' never reads e.Cancel afterwards, so no form is closed whatever the handler sets; in
            ' DevExpress, a CancelClick left uncancelled closes the form holding the wizard.
            AddHandler _cancel.Click, Sub(s, e) RaiseEvent CancelClick(Me, New CancelEventArgs)
        End Sub

        Public ReadOnly Property Pages As WizardPageCollection

        Public Property CancelText As String
            Get
                Return _cancel.Text
            End Get
            Set(value As String)
                _cancel.Text = value
            End Set
        End Property

        Public Property PreviousText As String
            Get
                Return _back.Text
            End Get
            Set(value As String)
                _back.Text = value
            End Set
        End Property

        Public Property HelpText As String
            Get
                Return _help.Text
            End Get
            Set(value As String)
                _help.Text = value
            End Set
        End Property

        Public Property NextText As String
            Get
                Return _nextText
            End Get
            Set(value As String)
                _nextText = value
                UpdateButtons()
            End Set
        End Property

        Public Property FinishText As String
            Get
                Return _finishText
            End Get
            Set(value As String)
                _finishText = value
                UpdateButtons()
            End Set
        End Property

        Public Property SelectedPage As BaseWizardPage
            Get
                Return _selectedPage
            End Get
            Set(value As BaseWizardPage)
                ShowPage(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowPage(_selectedPage)
        End Sub

        Private ReadOnly Property IsLastPage As Boolean
            Get
                Return _selectedPage IsNot Nothing AndAlso Pages.IndexOf(_selectedPage) = Pages.Count - 1
            End Get
        End Property

        Friend Sub ShowPage(page As BaseWizardPage)
            _selectedPage = page
            For Each p As BaseWizardPage In Pages
                p.Dock = DockStyle.Fill
                p.Visible = p Is page
            Next
            If page IsNot Nothing Then
                page.BringToFront()
                _header.Text = page.Text & If(page.Description = "", "", vbCrLf & page.Description)
            End If
            UpdateButtons()
        End Sub

        Friend Sub UpdateButtons()
            Dim i As Integer = If(_selectedPage Is Nothing, -1, Pages.IndexOf(_selectedPage))
            _back.Enabled = i > 0
            _next.Text = If(IsLastPage, _finishText, _nextText)
            _next.Enabled = _selectedPage Is Nothing OrElse _selectedPage.AllowNext
        End Sub

        Private Sub NextOrFinish(sender As Object, e As EventArgs)
            If IsLastPage Then
                ' As with Cancel, the stub raises FinishClick and ignores e.Cancel afterwards, so
                ' the owning form stays open; in DevExpress, a FinishClick that is not cancelled
                ' closes that form.
                RaiseEvent FinishClick(Me, New CancelEventArgs)
            Else
                Navigate(Direction.Forward)
            End If
        End Sub

        ' Moves one page on or back; SelectedPageChanging may cancel or name another page.
        Private Sub Navigate(direction As Direction)
            Dim i As Integer = Pages.IndexOf(_selectedPage) + If(direction = Direction.Forward, 1, -1)
            If i < 0 OrElse i >= Pages.Count Then Exit Sub
            Dim prev As BaseWizardPage = _selectedPage
            Dim e As New WizardPageChangingEventArgs(prev, Pages(i), direction)
            RaiseEvent SelectedPageChanging(Me, e)
            If e.Cancel OrElse e.Page Is Nothing Then Exit Sub
            ShowPage(e.Page)
            RaiseEvent SelectedPageChanged(Me, New WizardPageChangedEventArgs(prev, e.Page, direction))
        End Sub
    End Class

End Namespace
