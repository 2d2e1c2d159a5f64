' Binds to one form and treats its control tree by a naming rule: the fourth character of a
' control's name picks the validator and the display format, e.g. w amount, d date, m month/year,
' t day/month, p/4/5 decimals, l/i/b whole numbers, s or _ text. FormStarten wires change and
' validation handlers through the tree. STEtoTag turns every control's shown value into a typed
' Tag, with empty markers such as Double.MinValue or DateTime.MinValue, and TagToSTE turns Tags
' back into text or selections. Further helpers lock, clear or shrink the form, fill lists from
' oDB.Conn, read grid or list selections, place pop-up dialogs and animate the window. Shared Mono
' code gives back windows that ShowDialog disabled.
Imports System.ComponentModel
Public Class Class_Fenster
#Region "Import von system dll´s"
    Private Declare Function AnimateWindow Lib "user32" (ByVal hwnd As Integer, _
         ByVal Time As Integer, ByVal Flags As Integer) As Integer

    'Funktionskonstanten, die die Art der Animation festlegen.
    Private Const AW_ACTIVATE = &H20000
    Private Const AW_BLEND = &H80000
    Private Const AW_CENTER = 16
    Private Const AW_SLIDE = &H40000
    Private Const AW_HIDE = &H10000 'ausblenden

    'Animationsrichtung
    Private Const AW_HOR_POSITIVE = &H1
    ''' <summary>
    ''' The positive flags run left-to-right or top-to-bottom and the negative ones run the other
    ''' way. FensAnim adds one vertical and one horizontal bit for the diagonal directions.
    ''' </summary>
    Private Const AW_HOR_NEGATIVE = &H2
    Private Const AW_VER_POSITIVE = &H4
    Private Const AW_VER_NEGATIVE = &H8


    Private Const WM_PAINT = &HF
#End Region

    ''' <summary>
    ''' This is the form that every instance method works on, and the constructor sets it once. The
    ''' constructor takes Object and relies on late conversion, so an argument that is not a Form
    ''' fails on assignment with InvalidCastException.
    ''' </summary>
    Private MyForm As Form

    Dim Farbe As System.Drawing.Color = Drawing.Color.White

#Region "Eigenschaften"
    ''' <summary>
    ''' Chooses both the AW_ACTIVATE or AW_HIDE bit and the Show or Hide that FensAnim performs
    ''' after the animation.
    ''' </summary>
    Public Enum FensAnimArt
        EINBLENDEN
        AUSBLENDEN
    End Enum
    ''' <summary>
    ''' FensAnim maps these as follows: DIMMEN to AW_BLEND, ROLLEN_SEITE to no extra bit (a plain
    ''' roll), ROLLEN_MITTE to AW_CENTER, SCHIEBEN to AW_SLIDE.
    ''' </summary>
    Public Enum FensAnimEffekt
        DIMMEN
        ROLLEN_SEITE
        ROLLEN_MITTE
        SCHIEBEN
    End Enum
    ''' <summary>
    ''' These are compass points. N maps to vertical negative, S to vertical positive, O to
    ''' horizontal positive and W to horizontal negative, and the two-letter values combine one of
    ''' each.
    ''' </summary>
    Public Enum FensAnimRichtung
        N
        NO
        O
        SO
        S
        SW
        W
        NW
    End Enum
    ''' <summary>
    ''' One balloon per instance serves ZeigeFehlerInTooltip, so each validation error overwrites
    ''' the title and icon of the previous one.
    ''' </summary>
    Private MyTooltip As New ToolTip()
    ' One warning tooltip serves DGV_GewaehlteZeile_ID, its shared copy and DGV_GewaehlteZeile_Tag.
    Private Shared DGVTooltip As New ToolTip()
#End Region

    'Meldet dem Aufrufer, wenn Inhalt im Form geändert wurde
    Private Geandert As Boolean = False
    ''' <summary>
    ''' Carries the value just assigned to Inhalt_geaendert, and is raised on every assignment, even
    ''' when the value does not change.
    ''' </summary>
    Public Event ValueChanged(ByVal obj As Object, ByVal data As Boolean)

    ''' <summary>
    ''' Every change handler that FormStarten wires sets this to True. TagToSTE and Form_Leeren also
    ''' change controls and so trigger those handlers. A caller that loads or clears data after
    ''' FormStarten has to set the flag back to False, or the form reports edits the user never
    ''' made.
    ''' </summary>
    Public Property Inhalt_geaendert() As Boolean
        Get
            Return Geandert
        End Get
        Set(ByVal value As Boolean)
            Geandert = value
            ' Raised on each set, True after True included, so a subscriber gets one event per
            ' changed control rather than one per editing session.
            RaiseEvent ValueChanged(Me, value)
        End Set
    End Property

    ''' <summary>
    ''' Gesperrt is found only on a runtime whose Form has the reflected field, as on Mono;
    ''' elsewhere no handler is attached. The handler then runs on every Visible change of this
    ''' form, whether it is being shown or hidden.
    ''' </summary>
    Public Sub New(ByVal f As Object)
        MyForm = f
        If Gesperrt IsNot Nothing Then AddHandler MyForm.VisibleChanged, AddressOf Dialog_verborgen
    End Sub

    ' Under Mono, ShowDialog gives the windows it disabled back only when the dialog closes, not when
    ' it ends with Me.Hide() as the program's dialogs do; give them back when it is hidden, as on
    ' Windows. A form with a Class_Fenster has Dialog_verborgen from the start; every other dialog
    ' shown modally gets it once the program waits in it (Application.Idle).
    Private Shared ReadOnly Dialoge As Reflection.FieldInfo = GetType(Form).GetField("modal_dialogs", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
    ''' <summary>
    ''' Holds, per form, the list of forms that ShowDialog disabled. GetField returns Nothing when a
    ''' field does not exist, and that switches all of this Mono handling off.
    ''' </summary>
    Private Shared ReadOnly Gesperrt As Reflection.FieldInfo = GetType(Form).GetField("disabled_by_showdialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ''' <summary>
    ''' The shared constructor runs once before the class is first used, so the Idle and
    ''' ThreadException hooks exist only once, however many Class_Fenster objects are created.
    ''' </summary>
    Shared Sub New()
        If Dialoge IsNot Nothing AndAlso Gesperrt IsNot Nothing Then AddHandler Application.Idle, AddressOf Dialoge_pruefen
        ' Under Mono, outside an interactive Windows session, an error in a window's event (a view's
        ' Load) ends the program (Application.Exit); report it and go on, as Windows' dialog offers.
        AddHandler Application.ThreadException, Sub(sender As Object, e As Threading.ThreadExceptionEventArgs) Class_Fehler.Fehler(e.Exception)
    End Sub

    ''' <summary>
    ''' Runs whenever the application goes idle, which includes the time a modal dialog waits for
    ''' input. Removing the handler before adding it keeps exactly one Dialog_verborgen subscription
    ''' per visible dialog, however often Idle fires, and a hidden dialog keeps none. The direct
    ''' call gives windows back at once instead of at the next Visible change.
    ''' </summary>
    Private Shared Sub Dialoge_pruefen(sender As Object, e As EventArgs)
        For Each Dialog As Form In CType(Dialoge.GetValue(Nothing), ArrayList).ToArray
            RemoveHandler Dialog.VisibleChanged, AddressOf Dialog_verborgen
            If Dialog.Visible Then AddHandler Dialog.VisibleChanged, AddressOf Dialog_verborgen
            Dialog_verborgen(Dialog, e)
        Next
    End Sub

    ' Mono's ShowDialog disables every open form, the dialog itself (when it was shown before) and the
    ' forms shown inside it too: a shown dialog takes those back, a hidden one gives back all.
    Private Shared Sub Dialog_verborgen(sender As Object, e As EventArgs)
        ' Example: dialog D, opened over main form M, disabled M and D itself. While D is visible,
        ' only D and the forms inside D are re-enabled and dropped from the list, and M stays
        ' disabled. Once D is hidden, Not Dialog.Visible holds for every entry, so M is enabled
        ' too and the list ends up empty.
        Dim Dialog As Form = CType(sender, Form)
        Dim Liste As ArrayList = CType(Gesperrt.GetValue(Dialog), ArrayList)
        ' ToArray takes a copy, because entries are removed inside the loop and removing from an
        ' ArrayList while enumerating it would throw.
        For Each f As Form In Liste.ToArray
            If Not Dialog.Visible OrElse f Is Dialog OrElse Dialog.Contains(f) Then
                Liste.Remove(f)
                f.Enabled = True
            End If
        Next
    End Sub


    ''' <summary>
    ''' Only acts on the text present at the time of the call. A field filled later keeps whatever
    ''' colour it had.
    ''' </summary>
    Public Sub FormEinrichten()
        FormEinrichten1(MyForm.Controls)
    End Sub
    ''' <summary>
    ''' Recurses into each control's children, so textboxes in panels, group boxes and tab pages are
    ''' reached. A name shorter than four characters yields "" from Mid and matches no case.
    ''' </summary>
    Private Sub FormEinrichten1(ByVal ctrls As Control.ControlCollection)
        'Für Die Bearbeitung von FormularenNeuanlage
        For Each ctrl As Control In ctrls
            Select Case TypeOf ctrl Is TextBox
                Case True
                    Select Case Mid(ctrl.Name.ToLower, 4, 1)
                        Case "d"
                        Case "m" 'MMJJJJ
                            ' The grey hint "MM.JJJJ" is written into Text itself. ValiMMJJJJ
                            ' treats exactly this text as empty, so the hint never becomes a
                            ' value. A field with content gets the normal window text colour back.
                            Select Case ctrl.Text = ""
                                Case True
                                    ctrl.ForeColor = Drawing.Color.Silver
                                    ctrl.Text = "MM.JJJJ"
                                Case False
                                    ctrl.ForeColor = Drawing.SystemColors.WindowText
                            End Select
                        Case "t" 'TTMM
                            ' The same applies to day/month fields, where ValiTTMM treats the text
                            ' "TT.MM" as empty.
                            Select Case ctrl.Text = ""
                                Case True
                                    ctrl.ForeColor = Drawing.Color.LightGray
                                    ctrl.Text = "TT.MM"
                                Case False
                                    ctrl.ForeColor = Drawing.SystemColors.WindowText
                            End Select
                        Case "w", "p", "4", "5" 'wert,prozent, 4.nk, 5.nk
                            'z.B.leerer Eintrag bei Beträgen = Vorhandenes Werte beibehalten
                    End Select
            End Select
            FormEinrichten1(ctrl.Controls)
        Next
    End Sub

#Region "Inhalt leeren"
    ''' <summary>
    ''' Clears the whole control tree. With FormStarten's handlers attached, each cleared control
    ''' raises its change event, so Inhalt_geaendert becomes True.
    ''' </summary>
    Public Sub Form_Leeren()
        FormLeeren1(MyForm.Controls)
    End Sub
    Private Sub FormLeeren1(ByVal ctrls As Control.ControlCollection)
        Dim sName As String
        For Each ctrl As Control In ctrls

            'Textboxen leeren
            If TypeOf ctrl Is TextBox Then
                ' Clearing Tag as well as Text matters for TagToSTE: it skips typed fields whose
                ' Tag is not a date or number, so a cleared field stays empty until STEtoTag fills
                ' its Tag again.
                ctrl.Text = "" : ctrl.Tag = Nothing
            End If
            'DateTimePicker
            If TypeOf ctrl Is DateTimePicker Then
                ' The picker shows today's date. With a checkbox it is also unchecked, which
                ' STEtoTag later reads as DateTime.MinValue, the date empty marker.
                CType(ctrl, DateTimePicker).Value = Today.Date

                If CType(ctrl, DateTimePicker).ShowCheckBox = True Then CType(ctrl, DateTimePicker).Checked = False 'dann gibt es keinen Wert

            End If
            If TypeOf (ctrl) Is Label Then

                ' Only labels whose lowercased name starts with lblw or lbld are emptied, which by
                ' the naming rule are amount and date labels. All other labels keep their
                ' captions.
                sName = Mid(ctrl.Name.ToLower, 1, 4)
                Select Case sName
                    Case "lblw", "lbld"
                        ctrl.Text = ""
                End Select
            End If
            'Combobox am Form
            If TypeOf (ctrl) Is ComboBox Then
                ' Only combos with g as the fourth name character are reset, to the entry whose
                ' value is Guid.Empty. Every other combo keeps its selection.
                Select Case Mid(ctrl.Name.ToLower, 4, 1)
                    Case "g"
                        'Comboboxen mit System.Guid.Empty beschicken
                        CType(ctrl, ComboBox).SelectedValue = System.Guid.Empty
                End Select
            End If
            FormLeeren1(ctrl.Controls)
        Next
    End Sub
#End Region

#Region "Form für kleine Schirmauflösungen optimieren"
    ''' <summary>
    ''' Acts only when the form is taller than the primary screen's working area. Example: a form
    ''' 800 wide and 900 high on a working area of 1366 x 728 gets height 728 and width 820, because
    ''' 1366 &gt;= 820. It is placed at the working area's top with Left = Fix((1366 - 820) / 2) =
    ''' 273. A form with StartPosition CenterParent keeps its own placement.
    ''' </summary>
    Public Sub ForSmallScreens(Optional ByVal breitermachen As Boolean = True)
        '   verkleinert die Form für kleine Schirmauflösungen
        Dim iLn As Integer = MyForm.Height
        If iLn > Screen.PrimaryScreen.WorkingArea.Height Then
            With MyForm
                ' A sizable border lets the user enlarge the shortened form again.
                .FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable 'Sizable'
                .Height = Screen.PrimaryScreen.WorkingArea.Height


                If breitermachen Then
                    If Screen.PrimaryScreen.WorkingArea.Width >= (.Width + 20) Then .Width = .Width + 20

                End If

                'Position zentrieren
                If Not .StartPosition = FormStartPosition.CenterParent Then
                    .StartPosition = FormStartPosition.Manual
                    .Top = Screen.PrimaryScreen.WorkingArea.Location.Y
                    Dim iLeft As Integer
                    ' Fix truncates toward zero. A form wider than the working area gives a
                    ' negative value, which is set to 0 so the left edge stays on screen.
                    iLeft = Fix((Screen.PrimaryScreen.WorkingArea.Width - .Width) / 2)
                    If iLeft < 0 Then iLeft = 0
                    .Left = iLeft
                End If
            End With
        End If
    End Sub

#End Region

#Region "Sperrung Controls im Form bzw. Controls anderer Controls"
    ''' <summary>
    ''' Locks (True) or unlocks (False) the whole form. In locking mode, buttons named but_ok,
    ''' but_abbrechen and but_schliessen stay clickable, so the form can still be left.
    ''' </summary>
    Public Sub ControlsSperren(ByVal sperren As Boolean)
        ControlsSperren1(MyForm.Controls, sperren, True)
    End Sub
    ''' <summary>
    ''' Works on one collection, such as a panel's Controls, and makes no exception: those three
    ''' buttons are locked like any other.
    ''' </summary>
    Public Sub ControlsPanelSperren(ByVal ctrls As Control.ControlCollection, ByVal sperren As Boolean)
        ControlsSperren1(ctrls, sperren, False)
    End Sub

    Private Sub ControlsSperren1(ByVal ctrls As Control.ControlCollection, ByVal sperren As Boolean, ByVal ohneOkAbbrButton As Boolean)
        For Each ctrl As Control In ctrls
            If TypeOf (ctrl) Is ComboBox Then ctrl.Enabled = Not sperren
            If TypeOf (ctrl) Is DateTimePicker Then ctrl.Enabled = Not sperren
            If TypeOf (ctrl) Is RadioButton Then ctrl.Enabled = Not sperren
            If TypeOf (ctrl) Is ListBox Then ctrl.Enabled = Not sperren
            If TypeOf (ctrl) Is CheckBox Then ctrl.Enabled = Not sperren
            If TypeOf (ctrl) Is NumericUpDown Then ctrl.Enabled = Not sperren
            ' Textboxes become ReadOnly rather than disabled. TextBox_DoubleKlick and
            ' TextBox_KeyDown test ReadOnly, so a locked date or amount field also stops opening
            ' its picker dialog.
            If TypeOf (ctrl) Is TextBox Then CType(ctrl, TextBox).ReadOnly = sperren
            'buttons 
            If TypeOf (ctrl) Is Button Then
                'Ok,Abbruch,Schließen immer klickbar, vorausgesetzt, dass Namen ok,abbrechen.schließen

                ctrl.Enabled = Not sperren
                ' All buttons are first set like the other controls, then the three named exit
                ' buttons are enabled again. The names are compared in lower case. When unlocking,
                ' Not False already enables them.
                If ohneOkAbbrButton = True AndAlso sperren = True Then
                    If ctrl.Name.ToLower = "but_ok" Or _
                        ctrl.Name.ToLower = "but_abbrechen" Or _
                        ctrl.Name.ToLower = "but_schliessen" Then
                        ctrl.Enabled = True
                    End If
                End If
            End If
            If TypeOf (ctrl) Is DataGridView Then ctrl.Enabled = Not sperren
            If TypeOf (ctrl) Is Label Then

            End If
            ' Recursion also enters the children of container types not listed above, such as
            ' Panel. The containers themselves keep their Enabled state.
            ControlsSperren1(ctrl.Controls, sperren, ohneOkAbbrButton)
        Next
    End Sub
#End Region


#Region "Combobox mit Inhalt aus Datenbank füllen"
    ''' <summary>
    ''' Fills the combo with column 0 of the query as strings, replacing its items, with an optional
    ''' blank first row. NULL values become "", so each row gives exactly one item. oDB.Conn must be
    ''' closed on entry: Open on an open connection throws, which is reported and leaves only the
    ''' blank row. GetString needs a text column; any other type throws after earlier rows were
    ''' already added.
    ''' </summary>
    Public Sub ListeInComboLaden(ByVal com As ComboBox, ByVal sSQL As String, ByVal mitLeerzeile As Boolean)
        'Füllt eine Spalte aus DB in Combo
        Dim comm As New System.Data.OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim dtrSQL As System.Data.OleDb.OleDbDataReader = Nothing
        com.Items.Clear()
        Try
            If mitLeerzeile Then com.Items.Add("")
            oDB.Conn.Open()
            ' CloseConnection ties the connection to the reader, so closing dtrSQL also closes
            ' oDB.Conn.
            dtrSQL = comm.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            Do While dtrSQL.Read()
                If Not dtrSQL.IsDBNull(0) Then
                    com.Items.Add(dtrSQL.GetString(0))
                Else
                    com.Items.Add("")
                End If
            Loop
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Fenster, ListeInComboLaden")
        End Try
        ' When a reader exists, its Close also closes the connection. When the failure came before
        ' the reader existed, the connection is closed directly if it got open.
        If dtrSQL IsNot Nothing Then
            dtrSQL.Close()
        ElseIf oDB.Conn.State = ConnectionState.Open Then
            oDB.Conn.Close()
        End If
    End Sub
#End Region

#Region "ListBox mit Daten aus DB befüllen"
    ''' <summary>
    ''' Works like ListeInComboLaden, but Items.Clear runs only after the query has started, so on
    ''' an early failure the old items stay. Errors appear in a message box. The Finally block
    ''' closes the connection and the reader and disposes the command on every path.
    ''' </summary>
    Public Sub ListeInListBoxLaden(ByVal com As ListBox, ByVal sSQL As String)
        'Füllt eine Spalte aus DB in Listbox
        Dim comm As New System.Data.OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim dtrSQL As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            oDB.Conn.Open()
            dtrSQL = comm.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            com.Items.Clear()
            Do While dtrSQL.Read()
                If Not dtrSQL.IsDBNull(0) Then
                    com.Items.Add(dtrSQL.GetString(0))
                Else
                    com.Items.Add("")
                End If
            Loop
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        Finally
            If Not oDB.Conn Is Nothing Then
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()

                End If
            End If
            If Not dtrSQL Is Nothing Then
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()

                End If
            End If

            If Not comm Is Nothing Then
                comm.Dispose()
            End If


        End Try
    End Sub
    ''' <summary>
    ''' This variant can put sLeerEintrag first and leaves out non-null values starting with ".",
    ''' while NULL rows still appear as "". Example: rows "Bank", ".intern" and NULL give
    ''' sLeerEintrag (if requested), "Bank" and "".
    ''' </summary>
    Public Sub ListeInListBoxLaden(ByVal com As ListBox, ByVal sSQL As String, Leereintrag As Boolean, ByVal sLeerEintrag As String)
        'Füllt eine Spalte aus DB in Listbox

        Dim comm As New System.Data.OleDb.OleDbCommand(sSQL, oDB.Conn)
        Dim dtrSQL As System.Data.OleDb.OleDbDataReader
        Try
            oDB.Conn.Open()
            dtrSQL = comm.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            com.Items.Clear()
            If Leereintrag Then com.Items.Add(sLeerEintrag)
            Dim sEintrag As String
            Do While dtrSQL.Read()
                If Not dtrSQL.IsDBNull(0) Then
                    sEintrag = dtrSQL.GetString(0)
                    If Not sEintrag.StartsWith(".") Then
                        com.Items.Add(dtrSQL.GetString(0))
                    End If
                Else
                    com.Items.Add("")
                End If
            Loop

            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler")
        Finally
            If Not oDB.Conn Is Nothing Then
                If oDB.Conn.State = ConnectionState.Open Then
                    oDB.Conn.Close()

                End If
            End If
            If Not dtrSQL Is Nothing Then
                If Not dtrSQL.IsClosed Then
                    dtrSQL.Close()

                End If
            End If

            If Not comm Is Nothing Then
                comm.Dispose()
            End If


        End Try
    End Sub
#End Region

#Region "Daten aus Datagrid in Textboxen übertragen"
    ''' <summary>
    ''' Returns the Guid in column "ID" of the single selected row. With no row or several rows
    ''' selected it shows a warning over the grid and returns Nothing, which for a Guid is
    ''' Guid.Empty. A missing column or a non-Guid cell such as DBNull throws, is reported, and also
    ''' returns Guid.Empty, so callers test for Guid.Empty. Only whole rows count: selected cells
    ''' alone leave SelectedRows empty.
    ''' </summary>
    Public Function DGV_GewaehlteZeile_ID(ByVal DGV As DataGridView) As Guid
        'Rückgabe ID einer ausgewählten Zeile

        With DGV
            Try
                If .SelectedRows.Count = 0 Then
                    DGVTooltip.ToolTipTitle = "Keine Zeile markiert"
                    DGVTooltip.ToolTipIcon = ToolTipIcon.Warning
                    ' The balloon sits 50 pixels right of and below the grid's top-left corner and
                    ' stays 1500 ms.
                    DGVTooltip.Show("Bitte wählen Sie zuerst eine Zeile.", DGV, 50, 50, 1)
                    DGVTooltip.Show("Bitte wählen Sie zuerst eine Zeile.", DGV, 50, 50, 1500)
                    Return Nothing
                End If
                If .SelectedRows.Count > 1 Then
                    DGVTooltip.ToolTipTitle = "Mehr als 1 Zeile ausgewählt!"
                    DGVTooltip.ToolTipIcon = ToolTipIcon.Warning

                    DGVTooltip.Show("Bitte wählen Sie nur eine Zeile.", DGV, 50, 50, 1)
                    DGVTooltip.Show("Bitte wählen Sie nur eine Zeile.", DGV, 50, 50, 1500)
                    Return Nothing
                End If

                Return CType(.SelectedRows(0).Cells("ID").Value, System.Guid)
            Catch ex As Exception
                Class_Fehler.Fehler(ex, CStr(150520061340))
                Return System.Guid.Empty
            End Try
        End With

    End Function
    ''' <summary>
    ''' A shared twin of DGV_GewaehlteZeile_ID with the same rules and results, callable without an
    ''' instance. It can use DGVTooltip because that field is Shared too.
    ''' </summary>
    Public Shared Function DGV_GewaehlteZeile_ID_S(ByVal DGV As DataGridView) As Guid
        'Rückgabe ID einer ausgewählten Zeile

        With DGV
            Try
                If .SelectedRows.Count = 0 Then
                    DGVTooltip.ToolTipTitle = "Keine Zeile markiert"
                    DGVTooltip.ToolTipIcon = ToolTipIcon.Warning

                    DGVTooltip.Show("Bitte wählen Sie zuerst eine Zeile.", DGV, 50, 50, 1)
                    DGVTooltip.Show("Bitte wählen Sie zuerst eine Zeile.", DGV, 50, 50, 1500)
                    Return Nothing
                End If
                If .SelectedRows.Count > 1 Then
                    DGVTooltip.ToolTipTitle = "Mehr als 1 Zeile ausgewählt!"
                    DGVTooltip.ToolTipIcon = ToolTipIcon.Warning

                    DGVTooltip.Show("Bitte wählen Sie nur eine Zeile.", DGV, 50, 50, 1)
                    DGVTooltip.Show("Bitte wählen Sie nur eine Zeile.", DGV, 50, 50, 1500)
                    Return Nothing
                End If
                Return CType(.SelectedRows(0).Cells("ID").Value, Guid)
            Catch ex As Exception
                Class_Fehler.Fehler(ex, CStr(150520061340))
                Return System.Guid.Empty
            End Try
        End With

    End Function
    ''' <summary>
    ''' Same selection rules, but returns the row's Tag. Nothing comes back for no or several rows,
    ''' for a row without a Tag, and after a reported error, so Nothing alone does not say which
    ''' case occurred.
    ''' </summary>
    Public Function DGV_GewaehlteZeile_Tag(ByVal DGV As DataGridView) As Object
        'Rückgabe des Object Tag einer ausgewählten Zeile in DataGridView
        With DGV
            Try
                If .SelectedRows.Count = 0 Then
                    DGVTooltip.ToolTipTitle = "Keine Zeile markiert"
                    DGVTooltip.ToolTipIcon = ToolTipIcon.Warning
                    DGVTooltip.Show(" ", DGV, 50, 50, 1500)
                    Return Nothing
                End If
                If .SelectedRows.Count > 1 Then
                    DGVTooltip.ToolTipTitle = "Mehr als 1 Zeile ausgewählt!"
                    DGVTooltip.ToolTipIcon = ToolTipIcon.Warning

                    DGVTooltip.Show("Bitte wählen Sie nur eine Zeile.", DGV, 50, 50, 1500)
                    Return Nothing
                End If

                Return .SelectedRows(0).Tag
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Class_Fenster > DGV_GewaehlteZeile_Tag")
                Return Nothing
            End Try
        End With

    End Function

#End Region

#Region "Prüfung ob in Listview ein Datensatz gewählt wurde und Übergabe der Daten wenn ja"
    ''' <summary>
    ''' prüft ob in Listview eine Zeile ausgewählt wurde und übergibt Guid
    ''' </summary>
    Public Function ZeileGewaehlt(ByVal LiV As ListView, ByRef ID As Guid) As Boolean

        ' ID is reset first, so every failure leaves Guid.Empty. The loop returns on its first
        ' pass, so with several items selected only the first counts. A Tag that is not a Guid
        ' makes CType throw, which shows a general error message and returns False.
        ID = System.Guid.Empty
        Try
            For ieintrag = 0 To LiV.SelectedItems.Count - 1
                Dim lvItem As ListViewItem = LiV.SelectedItems(ieintrag)
                ID = CType(lvItem.Tag, System.Guid)
                Return True
            Next

            ' Reached only when nothing is selected: the user gets a hint and the result is False.
            MessageBox.Show("Sie haben keine Auswahl getroffen." & vbNewLine & vbNewLine & _
                            "Bitte wählen Sie aus der Liste einen Eintrag aus, " & _
                            "indem Sie mit der Maus auf eine Zeile klicken.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        Catch
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region


#Region "Take Klasse Form_Info, blendet ein Form über alles"

    ''' <summary>
    ''' Ruft die Form Info auf, um Hilfestellung zu geben.
    ''' </summary>
    ''' <param name="x">    x Standort im Bildschirm</param>
    ''' <param name="y">    y Standort im Bildschirm</param>
    ''' <param name="Ueberschrift">   string: Überschrift</param>
    ''' <param name="sText">   string: Zu übergebender Text</param>
    ''' <param name="Breite">   int: Breite des Fensters</param>
    ''' <param name="Hoehe">   int: Höhe des Fensters</param>
    ''' <remarks></remarks>
    Public Sub FormInfo(ByVal x As Integer, ByVal y As Integer, ByVal Ueberschrift As String, ByVal sText As String, ByVal Breite As Integer, ByVal Hoehe As Integer)
        ' The Form_Info object lives only for this call and is disposed as soon as Aufruf returns.
        Dim formInfo As New Form_Info
        formInfo.Aufruf(x, y, Ueberschrift, sText, Breite, Hoehe)
        formInfo.Dispose()
    End Sub

    ''' <summary>
    ''' Ruft die Form Info unterhalb eines Controls auf, um Hilfestellung zu geben.
    ''' </summary>
    ''' <param name="Ueberschrift">   string: Überschrift</param>
    ''' <param name="sText">   string: Zu übergebender Text</param>
    ''' <param name="c1">   Control, unter dem eingeblendet wird, z.B. Textbox</param>
    ''' <remarks></remarks>
    Public Sub FeldInfo(ByVal Ueberschrift As String, ByVal sText As String, ByVal c1 As Control)
        ' Computes the same point as Position: Left and Top are summed up the parent chain,
        ' including the top form's own screen position, then the control's height plus 30 pixels
        ' is added. Aufruf is called here without width and height.
        Dim formInfo As New Form_Info
        Dim C_Location As New System.Drawing.Point
        Dim x As Integer = 0
        Dim y As Integer = 0

        Dim Parenti As Control = c1
        x = Parenti.Left
        y = Parenti.Top
        Do Until Parenti.Parent Is Nothing
            Parenti = Parenti.Parent
            x = x + Parenti.Left
            y = y + Parenti.Top
        Loop
        y = y + c1.Size.Height
        y = y + 30

        C_Location.X = x
        C_Location.Y = y
        formInfo.Aufruf(C_Location.X, C_Location.Y, Ueberschrift, sText)
        formInfo.Dispose()


    End Sub

#End Region
#Region "alle Buttons eines Tool Strips setzen"
    ''' <summary>
    ''' Resets every top-level ToolStripButton except TSB_Zurueck to black text in a regular font.
    ''' Items in drop-downs and other item types are left alone. FarbeAktiv is never assigned, so it
    ''' is Color.Empty, and assigning that as BackColor returns each button to its default
    ''' background.
    ''' </summary>
    Public Sub ToolStrip_FarbeAllerButtonsAufSchwarzSetzen(ByVal TS As ToolStrip)
        Dim FarbeAktiv As System.Drawing.Color

        For Each ts2 As ToolStripItem In TS.Items
            If TypeOf ts2 Is ToolStripButton Then 'Button
                If ts2.Name <> "TSB_Zurueck" Then
                    ts2.ForeColor = System.Drawing.Color.Black
                    ' A new Font with the same family and size but regular style removes bold or
                    ' italic.
                    ts2.Font = New Font(ts2.Font.FontFamily, ts2.Font.Size, FontStyle.Regular)
                    ts2.BackColor = FarbeAktiv
                End If
            End If

        Next
    End Sub
#End Region


#Region "Form-Animationen"

    'Funktion, die das Form rumrollt, einblendet, anzeigen oder ausblenden läßt...
    Public Sub FensAnim(ByVal Art As FensAnimArt, ByVal Effekt As FensAnimEffekt, ByVal Richtung As FensAnimRichtung, ByVal Dauer_ms As Integer)
        ' Builds an AnimateWindow flag value from the three enums and plays the animation for
        ' Dauer_ms milliseconds. Example: EINBLENDEN + SCHIEBEN + SO = &H20000 + &H40000 + &H4 +
        ' &H1 = &H60005. Any failure, such as user32 being unavailable, is swallowed. The Show or
        ' Hide afterwards then leaves the form in the requested state either way.
        Dim i_fl As Integer
        With MyForm
            'Fehler in der Funktion abfangen (wir wollen ja schließlich nicht von einer
            'Exception aufgehalten werden...
            Try
                'Die einzelnen Funktionsflags zusammensetzen.
                'Funktionsart...
                i_fl = 0
                Select Case Art
                    Case FensAnimArt.EINBLENDEN
                        ' AW_ACTIVATE shows and activates the window, while AW_HIDE hides it.
                        i_fl = i_fl + AW_ACTIVATE
                    Case FensAnimArt.AUSBLENDEN
                        i_fl = i_fl + AW_HIDE
                End Select
                'Animationseffekt auswählen
                Select Case Effekt
                    Case FensAnimEffekt.ROLLEN_SEITE
                        ' Adding 0 leaves no effect bit set, which AnimateWindow plays as its
                        ' default roll.
                        i_fl = i_fl + 0
                    Case FensAnimEffekt.ROLLEN_MITTE
                        i_fl = i_fl + AW_CENTER
                    Case FensAnimEffekt.SCHIEBEN
                        i_fl = i_fl + AW_SLIDE
                    Case FensAnimEffekt.DIMMEN
                        i_fl = i_fl + AW_BLEND
                End Select
                'Richtung bei ROLLENXXX bzw. SCHIEBEN
                Select Case Richtung
                    ' Direction bits are added for every effect, but AnimateWindow ignores them
                    ' with AW_BLEND and AW_CENTER, so they only matter for rolling and sliding.
                    Case FensAnimRichtung.N
                        i_fl = i_fl + AW_VER_NEGATIVE
                    Case FensAnimRichtung.NO
                        i_fl = i_fl + (AW_VER_NEGATIVE Or AW_HOR_POSITIVE)
                    Case FensAnimRichtung.O
                        i_fl = i_fl + AW_HOR_POSITIVE
                    Case FensAnimRichtung.SO
                        i_fl = i_fl + (AW_VER_POSITIVE Or AW_HOR_POSITIVE)
                    Case FensAnimRichtung.S
                        i_fl = i_fl + AW_VER_POSITIVE
                    Case FensAnimRichtung.SW
                        i_fl = i_fl + (AW_VER_POSITIVE Or AW_HOR_NEGATIVE)
                    Case FensAnimRichtung.W
                        i_fl = i_fl + AW_HOR_NEGATIVE
                    Case FensAnimRichtung.NW
                        i_fl = i_fl + (AW_VER_NEGATIVE Or AW_HOR_NEGATIVE)
                End Select
                'Animation starten!
                AnimateWindow(.Handle.ToInt32, Dauer_ms, i_fl)
            Catch

            End Try
            'Zur Sicherheit das Form anzeigen bzw. verbergen
            Select Case Art
                ' If AnimateWindow already showed or hid the form, this only repeats that state.
                ' If it failed, this alone changes the visibility.
                Case FensAnimArt.EINBLENDEN
                    .Show()
                Case FensAnimArt.AUSBLENDEN
                    .Hide()
            End Select
            .Refresh()
        End With
    End Sub

    ''' Blendet eine Form schön ein
    ''' Schönheitsfehler:
    ''' Es funktioniert nur bedingt:
    ''' Wenn man die Schnelligkeit geringer als etwa 50 macht,
    ''' dann wird das Formular kurz weiß bevor es schwarz wird.
    Public Sub FormEinblenden(ByVal Schnelligkeit As Integer)
        ' Fades in over Schnelligkeit + 1 steps with no pause between them, so the duration
        ' depends only on the step count and how fast each Opacity change is applied. Steps are
        ' capped at 100. Example: 50 gives opacities 0, 0.02, 0.04 ... 1. A negative value skips
        ' the loop and jumps straight to opaque.
        If Schnelligkeit > 100 Then
            'So muss die Schnelligkeit gesetzt werden.
            'ansonsten ist es zu schnell
            Schnelligkeit = 100
        End If
        ' Setting Opacity to 0 before Visible = True keeps the form from appearing fully opaque
        ' for a moment.
        MyForm.Opacity = 0.0
        'Das ist sehr wichtig, denn ansonsten ist das Programm nicht sichtbar

        MyForm.Visible = True
        MyForm.Refresh()
        For i As Integer = 0 To Schnelligkeit
            MyForm.Opacity = i / Schnelligkeit
            'Es wird der Durchsichtigkeitsfaktor so berechnet, dass
            'das Formular dann komplett sichtbar ist, wenn die for-Schleife zuende ist.
        Next

        MyForm.Opacity = 1
        'Sicher ist sicher
        MyForm.Refresh()
    End Sub

    ''' Blendet eine Form schön aus
    Public Sub FormAusblenden(ByVal Schnelligkeit As Integer)
        If Schnelligkeit > 100 Then
            'Grund: Siehe Kommentare in FormEinblenden
            Schnelligkeit = 100
        End If
        ' WinForms clamps Opacity values above 1 to 1, so the fade starts fully opaque. The loop
        ' runs from Schnelligkeit down to 0 and ends at Opacity 0 while Visible stays True; hiding
        ' the form is left to the caller.
        MyForm.Opacity = 100
        'Das ist sehr wichtig, denn ansonsten ist das Programm nicht sichtbar
        MyForm.Visible = True
        MyForm.Refresh()
        For i As Integer = Schnelligkeit To 0 Step -1
            MyForm.Opacity = i / Schnelligkeit
            'Es wird der Durchsichtigkeitsfaktor so berechnet, dass
            'das Formular dann komplett unsichtbar ist, wenn die for-Schleife zuende ist.
            MyForm.Refresh()
        Next
    End Sub
#End Region


#Region "Form kontrollieren"

    ''' <summary>
    ''' Only controls that exist at the time of the call get handlers. A second call attaches every
    ''' handler a second time.
    ''' </summary>
    Public Sub FormStarten()
        AddHandlerHinzufuegen(MyForm.Controls)
    End Sub
    ''' <summary>
    ''' CheckedListBox derives from ListBox, so it passes both tests and gets STE_geaendert twice.
    ''' MaskedTextBox and RichTextBox do not derive from TextBox, so they get change tracking only,
    ''' without the dialogs and validation that TextBox gets. Buttons and labels get no handlers.
    ''' </summary>
    Private Sub AddHandlerHinzufuegen(ByVal ctrls As Control.ControlCollection)

        Dim kundentxt As TextBox
        Dim kundecmbx As ComboBox
        Dim KundeDTP As DateTimePicker
        For Each ctrl As Control In ctrls
            If TypeOf ctrl Is TextBox Then
                kundentxt = CType(ctrl, TextBox)
                AddHandler kundentxt.Enter, AddressOf TextBox_Enter
                AddHandler kundentxt.DoubleClick, AddressOf TextBox_DoubleKlick
                AddHandler kundentxt.Leave, AddressOf TextBox_Leave
                AddHandler kundentxt.Validating, AddressOf TextBox_Validating
                AddHandler kundentxt.KeyDown, AddressOf TextBox_KeyDown
                'hier muss die Änderung abgefangen werden
                AddHandler kundentxt.TextChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is MaskedTextBox Then

                AddHandler CType(ctrl, MaskedTextBox).TextChanged, AddressOf STE_geaendert

            End If
            If TypeOf ctrl Is RichTextBox Then

                AddHandler CType(ctrl, RichTextBox).TextChanged, AddressOf STE_geaendert
            End If

            If TypeOf ctrl Is ComboBox Then
                kundecmbx = CType(ctrl, ComboBox)
                AddHandler kundecmbx.SelectedIndexChanged, AddressOf STE_geaendert
            End If

            If TypeOf ctrl Is DateTimePicker Then
                KundeDTP = CType(ctrl, DateTimePicker)
                AddHandler KundeDTP.Enter, AddressOf DateTimePicker_Enter
                AddHandler KundeDTP.Leave, AddressOf DateTimePicker_Leave
                AddHandler KundeDTP.ValueChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is RadioButton Then
                AddHandler CType(ctrl, RadioButton).CheckedChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is CheckBox Then
                AddHandler CType(ctrl, CheckBox).CheckedChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is ListBox Then
                AddHandler CType(ctrl, ListBox).SelectedIndexChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is CheckedListBox Then
                AddHandler CType(ctrl, CheckedListBox).SelectedIndexChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is NumericUpDown Then
                AddHandler CType(ctrl, NumericUpDown).ValueChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is ListView Then
                AddHandler CType(ctrl, ListView).SelectedIndexChanged, AddressOf STE_geaendert
            End If
            If TypeOf ctrl Is MonthCalendar Then
                AddHandler CType(ctrl, MonthCalendar).DateChanged, AddressOf MonthCalendar_DateChanged
            End If
            If TypeOf ctrl Is TreeView Then
                AddHandler CType(ctrl, TreeView).AfterSelect, AddressOf TreeView_AfterSelect
            End If


            AddHandlerHinzufuegen(ctrl.Controls)
        Next
    End Sub

    ''' <summary>
    ''' TreeView selections and MonthCalendar date changes count as content changes. They need their
    ''' own handlers only because their event argument types differ.
    ''' </summary>
    Private Sub TreeView_AfterSelect(ByVal sender As Object, e As TreeViewEventArgs)
        Inhalt_geaendert = True
    End Sub

    Private Sub MonthCalendar_DateChanged(ByVal sender As Object, ByVal e As DateRangeEventArgs)
        Inhalt_geaendert = True
    End Sub
    ''' <summary>
    ''' The common target of every change event with a plain EventArgs signature.
    ''' </summary>
    Private Sub STE_geaendert(ByVal sender As Object, ByVal e As EventArgs)
        Inhalt_geaendert = True
    End Sub

    'Addhandlerfunktionen-Start
    Sub TextBox_Leave(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Dispatches on the fourth name character: d opens Form_Datum, m or t opens Form_TTMMJJJJ, w
    ''' opens Form_Taschenrechner, and any other character does nothing. Each dialog gets the
    ''' textbox and a screen point below it from Position, whose ByRef Integer results are copied
    ''' back into the Long variables. ReadOnly fields are ignored, so ControlsSperren also blocks
    ''' the dialogs.
    ''' </summary>
    Sub TextBox_DoubleKlick(ByVal sender As Object, ByVal e As EventArgs)
        'bei Datum, Monat/Jahr oder Betrag den passenden Dialog öffnen
        If CType(sender, TextBox).ReadOnly = False Then

            Dim formDatum As Form_Datum
            Dim formTTMM As Form_TTMMJJJJ
            Dim formTaschenrechner As Form_Taschenrechner

            If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "d" Then
                Dim zciLeft As Long
                Dim zciTop As Long
                Position(CType(sender, Control), zciLeft, zciTop)
                formDatum = New Form_Datum(zciLeft, zciTop, CType(sender, TextBox))

                ' A form shown with ShowDialog is not disposed when it closes, so Dispose frees it
                ' here.
                formDatum.ShowDialog()
                formDatum.Close()
                formDatum.Dispose()
            End If
            If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "m" _
                Or Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "t" Then
                Dim zciLeft As Long
                Dim zciTop As Long
                Position(CType(sender, Control), zciLeft, zciTop)
                formTTMM = New Form_TTMMJJJJ(zciLeft, zciTop, CType(sender, TextBox))
                formTTMM.ShowDialog()
                formTTMM.Close()
                formTTMM.Dispose()
            End If

            If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "w" Then
                Dim zciLeft As Long
                Dim zciTop As Long
                Position(CType(sender, Control), zciLeft, zciTop)
                formTaschenrechner = New Form_Taschenrechner(zciLeft, zciTop, CType(sender, TextBox))
                formTaschenrechner.ShowDialog()
                formTaschenrechner.Close()
                formTaschenrechner.Dispose()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Enter in an editable date field opens the date dialog, just as a double-click does. Other
    ''' keys and other field types pass through unchanged.
    ''' </summary>
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If CType(sender, TextBox).ReadOnly = False Then

            If Mid(CType(sender, TextBox).Name.ToLower, 4, 1) = "d" Then
                If e.KeyCode = Keys.Enter Then
                    Dim zciLeft As Long
                    Dim zciTop As Long
                    Position(CType(sender, Control), zciLeft, zciTop)
                    Dim formDatum As Form_Datum
                    formDatum = New Form_Datum(zciLeft, zciTop, CType(sender, TextBox))
                    formDatum.ShowDialog()
                    formDatum.Close()
                    formDatum.Dispose()
                Else
                End If
            End If
        End If
    End Sub


    Sub TextBox_Enter(sender As Object, e As EventArgs)

    End Sub


    Sub DateTimePicker_Enter(sender As Object, e As EventArgs)

    End Sub

    Sub DateTimePicker_Leave(sender As Object, e As EventArgs)

    End Sub


    ''' <summary>
    ''' Maps the naming rule to the validators. Fields named s, _ or with any other character are
    ''' not checked. e.Cancel is never set, so focus may leave an invalid field; on error the
    ''' validators call Focus to pull it back.
    ''' </summary>
    Sub TextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)

        Select Case Mid(CType(sender, TextBox).Name.ToLower, 4, 1)
            Case "w" 'betrag
                ValiBetrag(CType(sender, Control))
            Case "d" 'datum
                ValiDatum(CType(sender, Control))
            Case "p"
                ValiProzent(CType(sender, Control)) 'prozent
            Case "4"
                Vali4NK(CType(sender, Control))
            Case "5"
                Vali5NK(CType(sender, Control))
            Case "m"
                ValiMMJJJJ(CType(sender, Control))
            Case "t"
                ValiTTMM(CType(sender, Control))
            Case "l"
                ValiLong(CType(sender, Control))
            Case "i"
                ValiInteger(CType(sender, Control))
            Case "b"
                ValiByte(CType(sender, Control))
        End Select
    End Sub
    ''' <summary>
    ''' Handles only m fields. AddHandlerHinzufuegen does not attach this handler, so a form wires
    ''' it to its MaskedTextBoxes itself. ValiMMJJJJ accepts any TextBoxBase, which is why a
    ''' MaskedTextBox works.
    ''' </summary>
    Public Sub MaskedTextBox_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        If Mid(CType(sender, MaskedTextBox).Name.ToLower, 4, 1) = "m" Then
            ValiMMJJJJ(CType(sender, Control))
        End If
    End Sub

    ''' <summary>
    ''' Adds Left and Top up the parent chain, the top form's screen position included, then adds
    ''' the control's height and 30. Example: a textbox at (10, 20) with height 20, inside a panel
    ''' at (5, 40), on a form at (100, 200), gives x = 115 and y = 20 + 40 + 200 + 20 + 30 = 310.
    ''' </summary>
    Public Sub Position(ByVal c1 As Control, ByRef x1 As Integer, ByRef Y1 As Integer)
        'Gibt Position des Controls über alle Parents zurück
        Dim x As Integer = 0
        Dim y As Integer = 0

        Dim Parenti As Control = c1
        x = Parenti.Left
        y = Parenti.Top
        Do Until Parenti.Parent Is Nothing
            Parenti = Parenti.Parent
            x = x + Parenti.Left
            y = y + Parenti.Top
        Loop
        y = y + c1.Size.Height
        y = y + 30

        x1 = x
        Y1 = y
    End Sub

    ''' <summary>
    ''' Opens the date dialog below any given textbox, whatever its name or ReadOnly state.
    ''' </summary>
    Public Sub DatumsTextfeldDTPFeldZeigen(ByVal txtd As TextBox)
        'Startet die Form_Datum unterhalb der Textbox

        Dim F_Datum As Form_Datum

        Dim zciLeft As Long
        Dim zciTop As Long
        Position(txtd, zciLeft, zciTop)


        F_Datum = New Form_Datum(zciLeft, zciTop, txtd)
        F_Datum.ShowDialog()
        F_Datum.Dispose()

    End Sub
#End Region

    ''' <summary>
    ''' Blank text gives Tag DateTime.MinValue and Text "". The current culture parses the rest, and
    ''' a valid date becomes both Tag and its short date text. An invalid one sets Tag MinValue,
    ''' moves focus back, and shows Form_Feldfehler below a textbox or a tooltip on a label.
    ''' </summary>
    Public Sub ValiDatum(ByVal ctrl As Control)
        'Datumsüberprüfung einer Textbox oder Label in TextBox oder Label
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If Trim(ctrl.Text) = "" Then
                ctrl.Tag = DateTime.MinValue
                ctrl.Text = ""
                Exit Sub
            End If

            'einfügen der Punkte
            Dim st_new As String
            ' Digit-only input of 6 or 8 characters gets its dots inserted: "010224" becomes
            ' "01.02.24" and "01022024" becomes "01.02.2024".
            If InStr(ctrl.Text, ".") = 0 And Len(Trim(ctrl.Text)) = 6 Then
                'TTMMJJ
                st_new = ""
                st_new = Left(ctrl.Text, 2) & "."
                st_new = st_new & Mid(ctrl.Text, 3, 2) & "."
                st_new = st_new & Mid(ctrl.Text, 5, 2)
                ctrl.Text = st_new
            End If
            If InStr(ctrl.Text, ".") = 0 And Len(Trim(ctrl.Text)) = 8 Then
                'TTMMJJJJ
                st_new = ""
                st_new = Left(ctrl.Text, 2) & "."
                st_new = st_new & Mid(ctrl.Text, 3, 2) & "."
                st_new = st_new & Mid(ctrl.Text, 5, 4)
                ctrl.Text = st_new
            End If

            If Not IsDate(ctrl.Text) Then
                'Fehler anzeigen
                ctrl.Tag = DateTime.MinValue
                ctrl.Focus()

                Dim sFT As String
                sFT = "Bitte ein Datum im Format »TT.MM.JJJJ« oder »TTMMJJJJ« eingeben." & vbNewLine & _
                 "Per Doppelklick in das Textfeld können Sie den Datumsdialog aufrufen."
                Dim formFehler As Form_Feldfehler
                Dim zciLeft As Integer
                Dim zciTop As Integer
                Position(ctrl, zciLeft, zciTop)
                ' Form_Feldfehler takes a TextBox, so labels get the balloon tooltip instead.
                If TypeOf ctrl Is TextBox Then
                    formFehler = New Form_Feldfehler(zciLeft, zciTop, CType(ctrl, TextBox), sFT)
                    formFehler.ShowDialog()
                Else
                    ZeigeFehlerInTooltip(ctrl, sFT)
                End If

            Else
                ' Whatever format was accepted, the text is rewritten from the parsed date, so
                ' every valid entry ends up in the same short date form.
                ctrl.Tag = CType(ctrl.Text, DateTime)
                ctrl.Text = CType(ctrl.Tag, DateTime).ToShortDateString
            End If

        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub

    ''' <summary>
    ''' Accepts any TextBoxBase. Empty text or the "MM.JJJJ" hint gives Tag DateTime.MinValue. Any
    ''' unparsable part, a wrong length or an impossible month or day throws into the catch, which
    ''' sets Tag MinValue and shows Form_Feldfehler. Example: "15.03.2024" gives Tag 15 Mar 2024 and
    ''' Text "03.2024". The day survives only in the 8- and 10-character forms; the others use day
    ''' 1.
    ''' </summary>
    Public Sub ValiMMJJJJ(ByVal ctrl As Control)
        'Überprüfung Monat/Jahr einer Textbox, Ausgabe im Format MM.JJJJ
        Dim EingabeDatum As Date
        If TypeOf ctrl Is TextBoxBase Then
            Try
                If ctrl.Text = "" Or ctrl.Text = "MM.JJJJ" Then
                    'kein äquivalent
                    ctrl.Tag = DateTime.MinValue
                    Exit Sub
                End If
                ' Layouts by length: 6 is MMJJJJ, 7 is MM.JJJJ, 8 is TTMMJJJJ and 10 is
                ' TT.MM.JJJJ, all read by fixed positions. In the 7-character form the third
                ' character is never read, so "03/2024" is accepted as well.
                Select Case ctrl.Text.Length
                    Case 6
                        EingabeDatum = New Date(Convert.ToInt32(Mid(ctrl.Text, 3, 4)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)), 1)
                    Case 7
                        EingabeDatum = New Date(Convert.ToInt32(Mid$(ctrl.Text, 4, 4)), Convert.ToInt32(Mid$(ctrl.Text, 1, 2)), 1)
                    Case 8
                        EingabeDatum = New Date(Convert.ToInt32(Mid(ctrl.Text, 5, 4)), Convert.ToInt32(Mid(ctrl.Text, 3, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 10
                        EingabeDatum = New Date(Convert.ToInt32(Mid(ctrl.Text, 7, 4)), Convert.ToInt32(Mid(ctrl.Text, 4, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case Else
                        ctrl.Tag = DateTime.MinValue
                        Throw New Exception("falsche Eingabelänge")
                End Select
                ctrl.Tag = EingabeDatum
                ctrl.Text = EingabeDatum.Month.ToString("00") & "." & EingabeDatum.Year.ToString("0000")
            Catch ex As Exception
                ctrl.Tag = DateTime.MinValue
                Dim sFT As String
                sFT = "Bitte Monat/Jahr im Format »MM.JJJJ« oder »MMJJJJ« eingeben."
                Dim formFehler As Form_Feldfehler
                Dim zciLeft As Integer
                Dim zciTop As Integer
                Position(ctrl, zciLeft, zciTop)
                formFehler = New Form_Feldfehler(zciLeft, zciTop, CType(ctrl, TextBoxBase), sFT)
                formFehler.ShowDialog()
                ctrl.Focus()
            End Try
        Else
            MsgBox("übergebenes Control ist keine MaskedTextbox")
        End If
    End Sub

    ''' <summary>
    ''' Only accepts a TextBox. The year is fixed at 2000, a leap year, so 29.02 is valid and 30.02
    ''' goes to the error dialog. Lengths 4 (TTMM), 5 (TT.MM), 8 (TTMMJJJJ) and 10 (TT.MM.JJJJ) are
    ''' read. Any given year is dropped, so "29022023" gives Tag 29 Feb 2000 and Text "29.02".
    ''' </summary>
    Public Sub ValiTTMM(ByVal ctrl As Control)
        'Überprüfung Tag/Monat einer Textbox, Ausgabe im Format TT.MM
        Dim EingabeDatum As Date
        If TypeOf ctrl Is TextBox Then
            Try
                If ctrl.Text = "" Or ctrl.Text = "TT.MM" Then
                    'kein äquivalent
                    ctrl.Tag = DateTime.MinValue
                    Exit Sub
                End If
                ' In every layout the day is read from position 1. The month is read from position
                ' 3 when there is no separator (lengths 4 and 8) and from position 4 when there is
                ' one (lengths 5 and 10).
                Select Case ctrl.Text.Length
                    Case 4
                        EingabeDatum = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 3, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 5
                        EingabeDatum = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 4, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 8
                        EingabeDatum = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 3, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case 10
                        EingabeDatum = New Date(2000, Convert.ToInt32(Mid(ctrl.Text, 4, 2)), Convert.ToInt32(Mid(ctrl.Text, 1, 2)))
                    Case Else
                        ctrl.Tag = DateTime.MinValue
                        Throw New Exception("falsche Eingabelänge")
                End Select
                ctrl.Tag = EingabeDatum
                ctrl.Text = EingabeDatum.Day.ToString("00") & "." & EingabeDatum.Month.ToString("00")
            Catch ex As Exception
                ctrl.Tag = DateTime.MinValue
                Dim sFT As String
                sFT = "Bitte Tag/Monat im Format »TT.MM« oder »TTMM« eingeben."
                Dim formFehler As Form_Feldfehler
                Dim zciLeft As Integer
                Dim zciTop As Integer
                Position(ctrl, zciLeft, zciTop)
                formFehler = New Form_Feldfehler(zciLeft, zciTop, CType(ctrl, TextBox), sFT)
                formFehler.ShowDialog()
                ctrl.Focus()
            End Try
        Else
            MsgBox("übergebenes Control ist keine MaskedTextbox")
        End If
    End Sub

    ''' <summary>
    ''' Überprüft den Inhalt von eine Textbox oder in einem Lable aufVorhandensein eines Betragswert
    ''' Rundet den Wert nach kaufmnännischer Art
    ''' übergibt gerundeten Wert als zahl- allgemein => Tag, als Formatierte Zeichenkette => Text
    ''' </summary>
    ''' <param name="ctrl">Textbox oder Label, ist kein der beiden Titel übergeben erfolgt Fehlermeldung</param>
    ''' <remarks></remarks>
    Public Sub ValiBetrag(ByVal ctrl As Control)
        ' A trailing minus moves to the front, so "150,00-" becomes "-150,00". Blank input stores
        ' the empty marker Double.MinValue, which TagToSTE shows as "". Numeric text, in the
        ' current culture, is rounded by KfmRunden to 2 digits, and Tag gets the Double while Text
        ' gets FormatNumber with regional defaults. Non-numeric text shows the tooltip and leaves
        ' Tag as it was.
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            ctrl.Text = Trim(ctrl.Text)
            ' minus zum Ende wird zum fuehrenden Minus
            If CType(ctrl, Control).Text.EndsWith("-") Then
                CType(ctrl, Control).Text = "-" & Left(CType(ctrl, Control).Text, Len(CType(ctrl, Control).Text) - 1)
            End If
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Double.MinValue
                Exit Sub
            End If

            If IsNumeric(CType(ctrl, Control).Text) Then 'ob Wert ist numerisch ist

                Dim rechenwert As Double
                Try
                    rechenwert = CDbl(CType(ctrl, Control).Text)
                    rechenwert = Class_KfmRechnen.KfmRunden(rechenwert, 2)

                    CType(ctrl, Control).Tag = rechenwert
                    CType(ctrl, Control).Text = FormatNumber(rechenwert)

                Catch ex As Exception
                    CType(ctrl, Control).Tag = Double.MinValue
                    Dim FT As String
                    FT = "Bitte gültigen Betrag eingeben" & " (numerisch, max. 2 Nachkommastellen)"
                    ZeigeFehlerInTooltip(ctrl, FT)
                End Try
            Else
                Dim FT As String
                FT = "Bitte gültigen Betrag eingeben" & " (numerisch, max. 2 Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub

    ''' <summary>
    ''' Follows the ValiBetrag pattern with 3 digits and format "#0.000", e.g. "7,5" becomes Tag 7.5
    ''' and Text "7,500" in a comma culture. Unlike ValiBetrag, the text is not trimmed and a
    ''' trailing minus is not moved. Blank input also clears Text.
    ''' </summary>
    Public Sub ValiProzent(ByVal ctrl As Control)
        'Überprüft den Inhalt von eine Textbox oder in einem Lable aufVorhandensein eines Prozentwert
        'Rundet Wert gemäss kaufmnännischer Art und
        'übergibt gerundeten Wert als zahl- allgemein => Tag, als Formatierte Zeichenkette => Text
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Double.MinValue
                CType(ctrl, Control).Text = ""
                Exit Sub
            End If
            If IsNumeric(CType(ctrl, Control).Text) Then 'ob Wert ist numerisch ist
                Dim rechenwert As Double
                Try
                    rechenwert = CDbl(CType(ctrl, Control).Text)
                    rechenwert = Class_KfmRechnen.KfmRunden(rechenwert, 3)
                    CType(ctrl, Control).Tag = rechenwert
                    CType(ctrl, Control).Text = Format(rechenwert, "#0.000")
                Catch ex As Exception
                    Dim FT As String
                    FT = "Bitte gültige Zahl eingeben" & " (numerisch, max. 3 Nachkommastellen)"
                    ZeigeFehlerInTooltip(ctrl, FT)
                End Try
            Else

                Dim FT As String
                FT = "Bitte gültige Zahl eingeben" & " (numerisch, max. 3 Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern with 4 digits: "2" becomes Tag 2 and Text "2,0000" in a comma culture. Blank
    ''' input gives Double.MinValue.
    ''' </summary>
    Public Sub Vali4NK(ByVal ctrl As Control)
        'Überprüft den Inhalt von eine Textbox oder in einem Lable auf eine Zahl mit 4 Nachkommastellen
        'Rundet Wert gemäss kaufmnännischer Art und
        'übergibt gerundeten Wert als zahl- allgemein => Tag, als Formatierte Zeichenkette => Text
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Double.MinValue
                CType(ctrl, Control).Text = ""
                Exit Sub
            End If
            If IsNumeric(CType(ctrl, Control).Text) Then 'ob Wert ist numerisch ist
                Dim rechenwert As Double
                Try
                    rechenwert = CDbl(CType(ctrl, Control).Text)
                    rechenwert = Class_KfmRechnen.KfmRunden(rechenwert, 4)


                    CType(ctrl, Control).Tag = rechenwert
                    CType(ctrl, Control).Text = Format(rechenwert, "#0.0000")
                Catch ex As Exception
                    Dim FT As String
                    FT = "Bitte gültige Zahl eingeben" & " (numerisch, max. 4 Nachkommastellen)"
                    ZeigeFehlerInTooltip(ctrl, FT)
                End Try
            Else
                Dim FT As String
                FT = "Bitte gültige Zahl eingeben" & " (numerisch, max. 4 Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox")
        End If
    End Sub

    ''' <summary>
    ''' Same pattern with 5 digits and format "#0.00000". Blank input gives Double.MinValue.
    ''' </summary>
    Public Sub Vali5NK(ByVal ctrl As Control)
        'Überprüft den Inhalt von eine Textbox oder in einem Lable auf eine Zahl mit 5 Nachkommastellen
        'Rundet Wert gemäss kaufmnännischer Art und
        'übergibt gerundeten Wert als zahl- allgemein => Tag, als Formatierte Zeichenkette => Text
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Double.MinValue
                CType(ctrl, Control).Text = ""
                Exit Sub
            End If
            If IsNumeric(CType(ctrl, Control).Text) Then 'ob Wert ist numerisch ist
                Dim rechenwert As Double
                Try

                    rechenwert = CDbl(CType(ctrl, Control).Text)
                    rechenwert = Class_KfmRechnen.KfmRunden(rechenwert, 5)


                    CType(ctrl, Control).Tag = rechenwert
                    CType(ctrl, Control).Text = Format(rechenwert, "#0.00000")
                Catch ex As Exception
                    Dim FT As String
                    FT = "Bitte gültige Zahl eingeben" & " (numerisch, max. 5 Nachkommastellen)"
                    ZeigeFehlerInTooltip(ctrl, FT)
                End Try
            Else
                Dim FT As String
                FT = "Bitte gültige Zahl eingeben" & " (numerisch, max. 5 Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox")
        End If
    End Sub

    ''' <summary>
    ''' Überprüft Von einem Control ob ein Wert in einem Long Type enthalten ist, Negative Zahlen sind erlaubt
    ''' </summary>
    ''' <param name="ctrl">von Control abgeleitet, muss Text haben</param>
    ''' <remarks></remarks>
    Public Sub ValiLong(ByVal ctrl As Control)
        ' The empty marker here is Long.MinValue. Tag is a property passed ByRef, so VB converts
        ' it into a temporary Long before the call and writes the temporary back afterwards. A
        ' failed parse leaves 0 in the temporary, so an invalid entry ends with Tag 0 next to the
        ' tooltip.
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            CType(ctrl, Control).Text = Trim(CType(ctrl, Control).Text)
            ' minus zum Ende wird zum fuehrenden Minus
            If CType(ctrl, Control).Text.EndsWith("-") Then
                CType(ctrl, Control).Text = "-" & Left(CType(ctrl, Control).Text, Len(CType(ctrl, Control).Text) - 1)
            End If
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Long.MinValue
                CType(ctrl, Control).Text = ""
                Exit Sub
            End If

            If Not Long.TryParse(ctrl.Text, CType(ctrl, Control).Tag) Then
                'wenn die Konvertierung nicht möglich war
                Dim FT As String
                FT = "Bitte ganze Zahl eingeben" & " (numerisch, keine Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If

        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub

    ''' <summary>
    ''' Int32 version of ValiLong, with Integer.MinValue as the empty marker. Example: "12-" becomes
    ''' "-12" and Tag -12, while "3,5" fails, leaving Tag 0 and showing the tooltip.
    ''' </summary>
    Public Sub ValiInteger(ByVal ctrl As Control)
        'Überprüft den Inhalt von eine Textbox oder in einem Lable aufVorhandensein einer Ganzzahl
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            CType(ctrl, Control).Text = Trim(CType(ctrl, Control).Text)
            ' minus zum Ende wird zum fuehrenden Minus
            If CType(ctrl, Control).Text.EndsWith("-") Then
                CType(ctrl, Control).Text = "-" & Left(CType(ctrl, Control).Text, Len(CType(ctrl, Control).Text) - 1)
            End If
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Integer.MinValue
                CType(ctrl, Control).Text = ""
                Exit Sub
            End If
            ' Setting Tag to 0 before the ByRef call means the copy into the temporary Integer
            ' starts from a number, whatever Tag held before.
            CType(ctrl, Control).Tag = 0
            If Not [Int32].TryParse(ctrl.Text, CType(ctrl, Control).Tag) Then
                'wenn die Konvertierung nicht möglich war
                Dim FT As String
                FT = "Bitte ganze Zahl eingeben" & " (numerisch, keine Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If

        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub

    ''' <summary>
    ''' Byte range is 0 to 255. The empty marker is Byte.MaxValue (255), which TagToSTE shows as "".
    ''' Examples: "300" fails and so does "5-", because it becomes "-5" and Byte has no sign. Both
    ''' leave Tag 0 and show the tooltip.
    ''' </summary>
    Public Sub ValiByte(ByVal ctrl As Control)
        'Überprüft den Inhalt von eine Textbox oder in einem Lable aufVorhandensein einer Ganzzahl
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            CType(ctrl, Control).Text = Trim(CType(ctrl, Control).Text)
            ' minus zum Ende wird zum fuehrenden Minus
            If CType(ctrl, Control).Text.EndsWith("-") Then
                CType(ctrl, Control).Text = "-" & Left(CType(ctrl, Control).Text, Len(CType(ctrl, Control).Text) - 1)
            End If
            If Trim(CType(ctrl, Control).Text) = "" Then ' teste ob Textfeld leer
                CType(ctrl, Control).Tag = Byte.MaxValue
                CType(ctrl, Control).Text = ""
                Exit Sub
            End If
            CType(ctrl, Control).Tag = 0
            If Not [Byte].TryParse(ctrl.Text, CType(ctrl, Control).Tag) Then
                'wenn die Konvertierung nicht möglich war
                Dim FT As String
                FT = "Bitte ganze Zahl eingeben" & " (numerisch, keine Nachkommastellen)"
                ZeigeFehlerInTooltip(ctrl, FT)
            End If

        Else
            MsgBox("übergebenes Control ist keine Textbox und kein Label")
        End If
    End Sub

    ''' <summary>
    ''' Moves focus back to the field and shows a balloon with an error icon for five seconds. The
    ''' title repeats the rejected text, e.g. "Falsche Eingabe:  abc".
    ''' </summary>
    Private Sub ZeigeFehlerInTooltip(ByVal ctrl As Control, ByVal sFT As String)
        ctrl.Focus()

        With MyTooltip
            .IsBalloon = True 'Aussehen
            .ToolTipIcon = ToolTipIcon.Error 'Icon einschalten
            .ToolTipTitle = "Falsche Eingabe:  " & ctrl.Text

            .Show(sFT, ctrl, 1)
            .Show(sFT, ctrl, 5000) 'fünf Sekunden einblenden

        End With
    End Sub
    ''' <summary>
    ''' Expects Tags filled by the caller or by STEtoTag, typed as the naming rule requires, e.g. a
    ''' Double for w fields and a DateTime for d fields.
    ''' </summary>
    Public Sub TagToSTE()
        ' Steuermod: alle Controls
        TagToSTE1(MyForm.Controls)
    End Sub
    Private Sub TagToSTE1(ByVal ctrls As Control.ControlCollection)
        Dim c As Control
        Dim tempwert As String = ""
        Dim iWert1 As Integer
        Dim iWert2 As Integer
        ' A single Try wraps the loop. The first exception, e.g. a NumericUpDown value outside
        ' Minimum..Maximum or a combo Tag that CInt cannot convert, is reported with the control's
        ' name and skips the remaining controls of this collection. Nested collections have their
        ' own Try through the recursion.
        Try
            Dim sName As String
            For Each ctrl As Control In ctrls
                c = ctrl
                'Textfelder
                'general w=wert d=datum p=prozent 4=4.nachkommastelle 5=5.nachkommastelle
                'b=byte, i=int32 l=long
                If TypeOf (ctrl) Is Button Then
                    'nichts machen
                Else
                    ' Labels whose name begins with "label" are skipped completely, children
                    ' included, because Continue For also skips the recursion. Buttons are not
                    ' recursed into either.
                    If TypeOf (ctrl) Is Label Then
                        If Left(ctrl.Name, 5).ToLower = "label" Then
                            'Label Ausnahme behandeln
                            Continue For
                        End If
                    End If

                    If TypeOf ctrl Is TextBox Or TypeOf (ctrl) Is Label Then

                        sName = Mid(ctrl.Name, 4, 1).ToLower
                        Select Case sName
                            Case "d" ' "datum"
                                ' Only a Tag that IsDate accepts changes the text. A DateTime
                                ' compared with Nothing compares with DateTime.MinValue, the empty
                                ' marker from the validators, so MinValue displays as "".
                                If Not IsDate(ctrl.Tag) Then Exit Select
                                If CType(ctrl.Tag, DateTime) = Nothing Then
                                    'wenn datum leer
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = CType(ctrl.Tag, DateTime).ToShortDateString

                                End If
                            Case "t" 'ttmm
                                If Not IsDate(ctrl.Tag) Then Exit Select
                                If CType(ctrl.Tag, DateTime) = Nothing Then
                                    'wenn datum leer
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = CType(ctrl.Tag, DateTime).Day.ToString("00") & "." & CType(ctrl.Tag, DateTime).Month.ToString("00")
                                End If
                            Case "m" 'MMJJJJ
                                If Not IsDate(ctrl.Tag) Then Exit Select
                                If CType(ctrl.Tag, DateTime) = Nothing Then
                                    'wenn datum leer
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = CType(ctrl.Tag, DateTime).Month.ToString("00") & "." & CType(ctrl.Tag, DateTime).Year.ToString("0000")
                                End If
                            Case "s", "_" 'Wort 
                                ' A Tag of Nothing leaves the text as it is; anything else is
                                ' shown as its string form.
                                If IsNothing(ctrl.Tag) Then Exit Select
                                ctrl.Text = ctrl.Tag.ToString
                            Case "w" 'Währung
                                'Formatieren
                                '    IsNumeric übergebe ich Tag-Object (Double), also kein String.
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                ' Double.MinValue means empty. Format "n" uses the culture's
                                ' grouping and two decimals, e.g. 1234.5 becomes "1.234,50" in
                                ' German.
                                If CType(ctrl.Tag, Double) = Double.MinValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = Format(ctrl.Tag, "n")
                                End If
                            Case "p" 'Prozent,gibt text aus tag
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                If CType(ctrl.Tag, Double) = Double.MinValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = Format(ctrl.Tag, "#0.000")
                                End If

                            Case "4" 'neue NK
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                If CType(ctrl.Tag, Double) = Double.MinValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = Format(ctrl.Tag, "#0.0000")
                                End If
                            Case "5" 'neue NK
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                If CType(ctrl.Tag, Double) = Double.MinValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = Format(ctrl.Tag, "#0.00000")
                                End If
                            Case "i"
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                ' Whole-number kinds compare through CDbl against their own empty
                                ' markers: Integer.MinValue, Long.MinValue and Byte.MaxValue,
                                ' which match ValiInteger, ValiLong and ValiByte. A byte Tag of
                                ' 255 therefore displays as "".
                                If CDbl(ctrl.Tag) = Integer.MinValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = ctrl.Tag.ToString()
                                End If
                            Case "l"
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                If CDbl(ctrl.Tag) = Long.MinValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = ctrl.Tag.ToString()
                                End If
                            Case "b"
                                If Not IsNumeric(ctrl.Tag) Then Exit Select
                                If CDbl(ctrl.Tag) = Byte.MaxValue Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = ctrl.Tag.ToString()
                                End If
                        End Select
                    End If
                    'Combobox, CheckBox und RadioButton Gruppe am Form
                    If TypeOf (ctrl) Is ComboBox Then
                        ' The fourth character decides how a combo is matched: _, s or t compare
                        ' text; i searches cSSI items by ValueMember; g searches by gZahl or
                        ' Text1; z sets SelectedValue. Any other character shows a message naming
                        ' the combo, so every ComboBox in the tree must follow these names.
                        sName = Mid(ctrl.Name, 4, 1).ToLower
                        Select Case sName
                            Case "_", "s", "t" 'alpha Text
                                ' TryCast gives Nothing for a Tag that is not a string, and VB's
                                ' string comparison also treats "" as equal to Nothing, so both
                                ' cases clear the text.
                                If TryCast(ctrl.Tag, String) = Nothing Then
                                    ctrl.Text = ""
                                Else
                                    ctrl.Text = ctrl.Tag.ToString
                                End If

                            Case "i" 'zum angegebenen value zugehörigen Eintrag suchen
                                ' Items are cast to cSSI and compared on the property named by
                                ' ValueMember. If no item matches, or ValueMember is none of these
                                ' three names, the selection stays as it was.
                                For iWert1 = 0 To (CType(ctrl, ComboBox).Items.Count - 1)
                                    'Die Einträge sind vom Typ cSSI; je nach ValueMember wird verglichen
                                    tempwert = CType(ctrl, ComboBox).ValueMember.ToString
                                    Select Case tempwert
                                        Case "iZahl"
                                            If CType(CType(ctrl, ComboBox).Items(iWert1), vermoegensbilanz.cSSI).iZahl = CInt(ctrl.Tag) Then
                                                CType(ctrl, ComboBox).SelectedIndex = iWert1
                                                Exit For
                                            End If
                                        Case "Text2"
                                            If CType(CType(ctrl, ComboBox).Items(iWert1), vermoegensbilanz.cSSI).Text2 = ctrl.Tag.ToString Then
                                                CType(ctrl, ComboBox).SelectedIndex = iWert1
                                                Exit For
                                            End If
                                        Case "Text1"
                                            If CType(CType(ctrl, ComboBox).Items(iWert1), vermoegensbilanz.cSSI).Text1 = ctrl.Tag.ToString Then
                                                CType(ctrl, ComboBox).SelectedIndex = iWert1
                                                Exit For
                                            End If
                                    End Select
                                Next
                            Case "g"
                                'Gemäß ValueMember SelectedIndex aus Listitems suchen
                                For iWert2 = 0 To (CType(ctrl, ComboBox).Items.Count - 1)
                                    tempwert = CType(ctrl, ComboBox).ValueMember.ToString
                                    Select Case tempwert
                                        Case "gZahl"
                                            ' Both sides are compared as strings, so Tag and gZahl
                                            ' match by their ToString forms even when their types
                                            ' differ.
                                            If CType(CType(ctrl, ComboBox).Items(iWert2), vermoegensbilanz.cSG).gZahl.ToString = ctrl.Tag.ToString Then
                                                CType(ctrl, ComboBox).SelectedIndex = iWert2
                                                Exit For
                                            End If
                                        Case "Text1"
                                            If CType(CType(ctrl, ComboBox).Items(iWert2), vermoegensbilanz.cSSI).Text1 = ctrl.Tag.ToString Then
                                                CType(ctrl, ComboBox).SelectedIndex = iWert2
                                                Exit For
                                            End If
                                    End Select
                                Next
                            Case "z"
                                'SelectedValue = Tag
                                CType(ctrl, ComboBox).SelectedValue = TagImTypDerListe(CType(ctrl, ComboBox))
                            Case Else
                                MsgBox("Falsche 4.Stelle im Namen für Combobox: " & ctrl.Name)
                        End Select
                    End If
                    If TypeOf (ctrl) Is CheckBox Then
                        ' CBool accepts a Boolean, a number (non-zero is True) or the strings
                        ' "True" and "False". A Tag of Nothing leaves Checked unchanged.
                        If Not IsNothing(ctrl.Tag) Then CType(ctrl, CheckBox).Checked = CBool(ctrl.Tag)
                    End If
                    If TypeOf (ctrl) Is RadioButton Then
                        ' Only radio buttons with j as the fourth character carry a value,
                        ' matching the rule in STEtoTag; the others are left alone.
                        If Mid(ctrl.Name, 4, 1).ToLower = "j" Then
                            CType(ctrl, RadioButton).Checked = CBool(ctrl.Tag)
                        End If
                    End If
                    If TypeOf (ctrl) Is DateTimePicker Then
                        ' The comparison is late-bound, and a Tag of Nothing also counts as
                        ' DateTime.MinValue. Empty means unchecked with a checkbox and today's
                        ' date without one. Otherwise the box is checked and Value takes the Tag.
                        If ctrl.Tag = System.DateTime.MinValue Then
                            If CType(ctrl, DateTimePicker).ShowCheckBox = True Then
                                'dann gibt es keinen gültigen Wert
                                CType(ctrl, DateTimePicker).Checked = False
                            Else
                                CType(ctrl, DateTimePicker).Value = Today
                            End If

                        Else
                            If CType(ctrl, DateTimePicker).ShowCheckBox = True Then
                                CType(ctrl, DateTimePicker).Checked = True
                            End If
                            ' Setting a Value earlier than MinDate throws, so older dates are
                            ' raised to MinDate.
                            If ctrl.Tag < CType(ctrl, DateTimePicker).MinDate Then
                                CType(ctrl, DateTimePicker).Value = CType(ctrl, DateTimePicker).MinDate
                            Else
                                CType(ctrl, DateTimePicker).Value = CType(ctrl.Tag, Date)
                            End If

                        End If

                    End If
                    If TypeOf (ctrl) Is NumericUpDown Then

                        ' For l, i and b spinners the matching empty marker shows as 0. Any other
                        ' Tag is converted to Decimal, and a value outside Minimum..Maximum
                        ' throws, ending this collection through the catch.
                        If Mid(ctrl.Name, 4, 1).ToLower = "l" Then
                            If ctrl.Tag = Long.MinValue Then
                                CType(ctrl, NumericUpDown).Value = 0
                            Else
                                CType(ctrl, NumericUpDown).Value = System.Convert.ToDecimal(ctrl.Tag)

                            End If

                        End If
                        If Mid(ctrl.Name, 4, 1).ToLower = "i" Then
                            If ctrl.Tag = Integer.MinValue Then
                                CType(ctrl, NumericUpDown).Value = 0
                            Else
                                CType(ctrl, NumericUpDown).Value = System.Convert.ToDecimal(ctrl.Tag)

                            End If

                        End If
                        If Mid(ctrl.Name, 4, 1).ToLower = "b" Then
                            If ctrl.Tag = Byte.MaxValue Then
                                CType(ctrl, NumericUpDown).Value = 0
                            Else
                                CType(ctrl, NumericUpDown).Value = System.Convert.ToDecimal(ctrl.Tag)

                            End If

                        End If
                    End If
                    TagToSTE1(ctrl.Controls)
                End If
            Next


        Catch ex As Exception
            Class_Fehler.Fehler(ex, "TagToSTE1 " & c.Name)
        End Try
    End Sub
    ''' <summary>
    ''' Reads every control into its Tag by the naming rule, the reverse of TagToSTE. Date and
    ''' number fields go through the Vali methods, so this call also rewrites their text and can
    ''' show error dialogs or tooltips for invalid entries before the caller reads the Tags.
    ''' </summary>
    Public Sub STEtoTag()
        ' Steuermod: alle Controls
        STEtoTAG1(MyForm.Controls)
    End Sub
    Private Sub STEtoTAG1(ByVal ctrls As Control.ControlCollection)
        Dim c As Control
        Try
            Dim sName As String

            For Each ctrl As Control In ctrls
                c = ctrl
                If TypeOf (ctrl) Is Button Then
                    'nichts machen
                Else
                    If TypeOf (ctrl) Is Label Then
                        If Left(ctrl.Name, 5).ToLower = "label" Then
                            'Label Ausnahme behandeln
                            Continue For
                        End If
                    End If

                    If TypeOf ctrl Is TextBox Or TypeOf (ctrl) Is Label Then

                        sName = Mid(ctrl.Name, 4, 1).ToLower
                        Select Case sName
                            Case "d" ' "datum"
                                ValiDatum(ctrl)
                            Case "t" 'TTMM
                                ValiTTMM(ctrl)
                            Case "m" 'MMJJJJ
                                ValiMMJJJJ(ctrl)
                            Case "s", "_" ' Stringlänge
                                ' Nothing becomes "", so the Tag of an s or _ field is always a
                                ' String.
                                If ctrl.Text = Nothing Then ctrl.Text = ""
                                ctrl.Tag = ctrl.Text.ToString

                            Case "w" 'Wahrung
                                ValiBetrag(ctrl)
                            Case "p"
                                ValiProzent(ctrl) 'prozent
                            Case "4" 'neue NK
                                Vali4NK(ctrl)
                            Case "5" 'neue NK
                                Vali5NK(ctrl)
                            Case "i"
                                ' Whole-number text fields are parsed here without any message.
                                ' Tag is set to 0 first so the ByRef copy starts from a number.
                                ' Any failure, empty text included, stores the empty marker.
                                ' Examples: "42" gives 42 and "" gives Int32.MinValue.
                                ctrl.Tag = 0
                                If Not [Int32].TryParse(ctrl.Text, CType(ctrl, Control).Tag) Then
                                    ctrl.Tag = System.Int32.MinValue
                                End If
                            Case "l"
                                ctrl.Tag = 0
                                If Not [Long].TryParse(ctrl.Text, CType(ctrl, Control).Tag) Then
                                    ctrl.Tag = System.Int64.MinValue
                                End If
                            Case "b"
                                ctrl.Tag = 0
                                If Not [Byte].TryParse(ctrl.Text, CType(ctrl, Control).Tag) Then
                                    ctrl.Tag = System.Byte.MaxValue
                                End If
                        End Select
                    End If
                    'Combobox, CheckBox und RadioButton Gruppe am Form
                    If TypeOf (ctrl) Is ComboBox Then
                        sName = Mid(ctrl.Name, 4, 1).ToLower()
                        Select Case sName
                            ' Text combos store their text, and "" when it is blank or reading it
                            ' fails.
                            Case "_", "s", "t" 'Text alpha
                                Try
                                    If Trim(CType(ctrl, ComboBox).Text) = "" Then
                                        ctrl.Tag = ""
                                    Else
                                        If IsNothing(CType(ctrl, ComboBox).Text) Then
                                            ctrl.Tag = ""
                                        Else
                                            ctrl.Tag = CType(ctrl, ComboBox).Text.ToString
                                        End If
                                    End If
                                Catch ex As Exception
                                    ctrl.Tag = ""
                                End Try
                            ' Value combos store SelectedValue, which is Nothing when nothing is
                            ' selected. If reading it throws, Tag becomes 0.
                            Case "i", "z", "g"
                                Try
                                    ctrl.Tag = CType(ctrl, ComboBox).SelectedValue
                                Catch ex As Exception
                                    ctrl.Tag = 0
                                End Try
                        End Select
                    End If
                    If TypeOf (ctrl) Is CheckBox Then
                        ctrl.Tag = CType(ctrl, CheckBox).Checked
                    End If
                    If TypeOf (ctrl) Is RadioButton Then
                        If Mid(ctrl.Name, 4, 1).ToLower = "j" Then
                            ctrl.Tag = CType(ctrl, RadioButton).Checked
                        End If
                    End If
                    ' With a checkbox, an unchecked picker stores DateTime.MinValue, the marker
                    ' TagToSTE turns back into an unchecked picker. Without a checkbox the value
                    ' is always stored.
                    If TypeOf (ctrl) Is DateTimePicker Then
                        If CType(ctrl, DateTimePicker).ShowCheckBox = True Then
                            If CType(ctrl, DateTimePicker).Checked = False Then
                                ctrl.Tag = DateTime.MinValue

                            Else
                                ctrl.Tag = CType(ctrl, DateTimePicker).Value
                            End If

                        Else
                            ctrl.Tag = CType(ctrl, DateTimePicker).Value
                        End If
                    End If

                    If TypeOf (ctrl) Is NumericUpDown Then

                        If Mid(ctrl.Name, 4, 1).ToLower = "l" Then
                            ' The Decimal Value is turned into text in the current culture before
                            ' parsing. A value with decimals, or one outside the target range,
                            ' fails and stores the empty marker.
                            If Not [Long].TryParse(CType(ctrl, NumericUpDown).Value, CType(ctrl, Control).Tag) Then
                                ctrl.Tag = System.Int64.MinValue
                            End If
                        End If
                        If Mid(ctrl.Name, 4, 1).ToLower = "i" Then
                            If Not [Int32].TryParse(CType(ctrl, NumericUpDown).Value, CType(ctrl, Control).Tag) Then
                                ctrl.Tag = System.Int32.MinValue
                            End If
                        End If
                        ' Example: a value of 300 becomes the text "300", which fails the Byte
                        ' parse and stores 255, the byte empty marker.
                        If Mid(ctrl.Name, 4, 1).ToLower = "b" Then
                            If Not [Byte].TryParse(CType(ctrl, NumericUpDown).Value, CType(ctrl, Control).Tag) Then
                                ctrl.Tag = System.Byte.MaxValue
                            End If
                        End If
                    End If
                    STEtoTAG1(ctrl.Controls)
                End If
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Fenster > STEtoTAG1 " & c.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A single-combo, shared form of the combo part of STEtoTAG1, callable without an instance.
    ''' Other fourth characters leave Tag unchanged, and errors are reported with the combo's
    ''' ToString.
    ''' </summary>
    Public Shared Sub STEtoTAG_Comi(ByVal c As ComboBox)
        Try
            If TypeOf (c) Is ComboBox Then
                Select Case Mid(c.Name, 4, 1).ToLower()
                    Case "_", "s", "t" 'Text alpha
                        If Trim(c.Text) = "" Then
                            c.Tag = ""
                        Else
                            c.Tag = c.Text.ToString
                        End If
                    Case "i", "z", "g"
                        Try
                            c.Tag = c.SelectedValue
                        Catch ex As Exception
                            c.Tag = 0
                        End Try
                End Select
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class_Fenster > STEtoTAG_comi " & c.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Another name for TagToSTE_Com with the same behaviour.
    ''' </summary>
    Public Shared Sub TagToSTE_Comi(ByVal c As ComboBox)
        TagToSTE_Com(c)
    End Sub
    ''' <summary>
    ''' The combo part of TagToSTE1 for a single combo, with the same rules, including the message
    ''' for an unknown fourth character. There is no Try here, so an exception such as CInt on a
    ''' non-numeric Tag reaches the caller.
    ''' </summary>
    Public Shared Sub TagToSTE_Com(ByVal c As ComboBox)
        Dim tempwert As String

        Select Case Mid(c.Name, 4, 1).ToLower
            Case "_", "s", "t" 'alpha Text
                If TryCast(c.Tag, String) = Nothing Then
                    c.Text = ""
                Else
                    c.Text = c.Tag.ToString
                End If

            Case "i" 'zum angegebenen value zugehörigen Eintrag suchen
                For iWert1 = 0 To (c.Items.Count - 1)
                    'Die Einträge sind vom Typ cSSI; je nach ValueMember wird verglichen
                    tempwert = c.ValueMember.ToString
                    Select Case tempwert
                        Case "iZahl"
                            If CType(c.Items(iWert1), vermoegensbilanz.cSSI).iZahl = CInt(c.Tag) Then
                                c.SelectedIndex = iWert1
                                Exit For
                            End If
                        Case "Text2"
                            If CType(c.Items(iWert1), vermoegensbilanz.cSSI).Text2 = c.Tag.ToString Then
                                c.SelectedIndex = iWert1
                                Exit For
                            End If
                        Case "Text1"
                            If CType(c.Items(iWert1), vermoegensbilanz.cSSI).Text1 = c.Tag.ToString Then
                                c.SelectedIndex = iWert1
                                Exit For
                            End If
                    End Select
                Next
            Case "g"
                'Gemäß ValueMember SelectedIndex aus Listitems suchen
                For iWert2 = 0 To (c.Items.Count - 1)
                    tempwert = c.ValueMember.ToString
                    Select Case tempwert
                        Case "gZahl"
                            If CType(c.Items(iWert2), vermoegensbilanz.cSG).gZahl.ToString = c.Tag.ToString Then
                                c.SelectedIndex = iWert2
                                Exit For
                            End If
                        Case "Text1"
                            If CType(c.Items(iWert2), vermoegensbilanz.cSSI).Text1 = c.Tag.ToString Then
                                c.SelectedIndex = iWert2
                                Exit For
                            End If
                    End Select
                Next
            Case "z"
                'SelectedValue = Tag
                c.SelectedValue = TagImTypDerListe(c)
            Case Else
                MsgBox("Falsche 4.Stelle im Namen für Combobox: " & c.Name)
        End Select
    End Sub
    ''' <summary>
    ''' The Tag in the type of the list's value column (DataTable/DataView), as .NET's DataView look-up
    ''' converts it when SelectedValue is set; Mono compares the values as they are.
    ''' </summary>
    Private Shared Function TagImTypDerListe(ByVal c As ComboBox) As Object
        ' A DataTable source is looked up through its DefaultView, so both source kinds end up as
        ' a DataView.
        Dim dv As DataView = TryCast(c.DataSource, DataView)
        If TypeOf c.DataSource Is DataTable Then dv = CType(c.DataSource, DataTable).DefaultView
        ' Example: with an Int32 column "ID", a Tag of Long 7 becomes Int32 7, so the entry with
        ' ID 7 is found. The Tag comes back unchanged when the source is neither a DataView nor a
        ' DataTable, when the Tag is Nothing or DBNull, or when ValueMember is not a column.
        If dv Is Nothing OrElse c.Tag Is Nothing OrElse IsDBNull(c.Tag) OrElse Not dv.Table.Columns.Contains(c.ValueMember) Then Return c.Tag
        Try
            Return Convert.ChangeType(c.Tag, dv.Table.Columns(c.ValueMember).DataType)
        Catch ex As Exception
            Return c.Tag ' not representable in the column: no entry fits, as on .NET
        End Try
    End Function
    ''' <summary>
    ''' Setzt die Schriftfarbe bei Negativwerten in einer Textbox oder Label auf dunkelrot
    ''' Positive Werte werden schwarz geschrieben
    ''' </summary>
    ''' <param name="ctrl"></param>
    ''' <remarks></remarks>
    Public Sub NegativRoteSchrift(ByVal ctrl As Control)
        ' Only numeric text changes colour. A value below 0 gets dark red (192, 0, 0) and 0 or
        ' more gets black, e.g. "-0,01" turns red and "0" turns black. Non-numeric text keeps its
        ' current colour.
        If TypeOf ctrl Is TextBox Or TypeOf ctrl Is Label Then
            If IsNumeric(Trim(ctrl.Text)) Then
                If CDbl(Trim(ctrl.Text)) < 0 Then
                    ctrl.ForeColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(0, Byte), CType(0, Byte))
                    Exit Sub
                Else
                    ctrl.ForeColor = System.Drawing.Color.Black
                End If
            End If
        Else
            MsgBox("übergebenes Control ist keine Textbox oder Label")
        End If
    End Sub

End Class
