' Routes clicks on the DevExpress navigation bar to routines that each swap the view shown inside
' PanelF of the main form. navBar_LinkClicked maps a link's ItemName to one of the _Aufruf
' routines, and a few links have small handlers of their own. Each routine follows one pattern:
' remember the current view from ActiveWindow1 in ActiveWindowAlt, create the new form and record
' it in ActiveWindow1, make it a borderless child docked to fill PanelF, load it through Show or
' its Aufruf method, bring it to the front, and only then hand the remembered view to
' FensterSchliessen. ActiveWindow1 and ActiveWindowAlt are the shared state that links one
' navigation to the next. Several routines return early when ActiveWindow1's Name already equals
' the target view's name.
Imports DevExpress.XtraNavBar

Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

    ' ##############################################################
    ' ############# Allgemeine Funktionen ############################
    ' ##############################################################

    Private Sub navBar_LinkClicked(ByVal sender As Object, ByVal e As NavBarLinkEventArgs)
        ' The wait cursor covers the whole dispatch. The chosen routine runs synchronously, so the
        ' reset at the end of this handler happens only after the new view has been built.
        Cursor = Cursors.WaitCursor
        ' Dispatch is by the link's ItemName string, so an item renamed in the designer no longer
        ' reaches its routine. An unmatched name falls through the Select and only toggles the
        ' cursor.
        Select Case e.Link.ItemName
            Case Is = "NavBarItem_Prof_Wahl" : Kundenwechsel(False)
            Case Is = "NavBarItem_Prof_Kunden"
                ' A temporary Class_Kunden instance produces the report with argument 2, and its
                ' reference is dropped right after. Nothing is placed in PanelF and ActiveWindow1
                ' is left unchanged.
                Dim tmpKunde As New Class_Kunden : tmpKunde.Report_Kunden(2)
                tmpKunde = Nothing
            Case Is = "NavBarItem_Prof_Terminliste"
                ' This Form_Ereignisse is not docked into PanelF and not recorded in
                ' ActiveWindow1; a fresh instance gets AufrufAlleKunden. Form_AL_Ereignis_Aufruf
                ' embeds the same form type and calls Aufruf instead.
                Dim tmpEreig As New Form_Ereignisse : tmpEreig.AufrufAlleKunden()
                ' -------------------------------------------- Allgemeine Einnahmen --------------------------------------------------------
            Case Is = "NavBarItem_AL_AU" : Form_AL_Ereignis_Aufruf()

            Case Is = "NavBarItem_UE_UE" : Form_Uebersicht_Aufruf()
            Case Is = "NavBarItem_EI_Dokumente" : Form_UE_Dokumente_Aufruf()
                ' -------------------------------------------- Vermögensverwaltung --------------------------------------------------------  
            Case Is = "NavBarItem_VV_VV" : Form_VV_Aufruf()
            ' Verm and Verb build the same form type, and their routines differ only in the
            ' constructor argument, 1 or 2.
            Case Is = "NavBarItem_VV_Verm" : Form_Verm_Aufruf()
            Case Is = "NavBarItem_VV_Verb" : Form_Verb_Aufruf()

            ' This item name has no "Item" part, so the link must carry exactly
            ' "NavBar_VV_Diagramme" to be dispatched.
            Case Is = "NavBar_VV_Diagramme" : Form_VV_Chart_Aufruf()
            Case Is = "NavBarItem_VV_Anlagediagramm" : Form_VV_Anlagediagramm_Aufruf()


            ' Liquiditaet, Sicherheit and Verwendung all open Form_SLK_Chart2 with a different
            ' Aufruf argument; Rendite uses a form of its own.
            Case Is = "NavBarItem_VV_Laufzeit" : Form_VV_Liquiditaet_Aufruf()
            Case Is = "NavBarItem_VV_Sicherheit" : Form_VV_Sicherheit_Aufruf()
            Case Is = "NavBarItem_VV_Rendite" : Form_VV_Rendite_Aufruf()
            Case Is = "NavBarItem_VV_Verwendung" : Form_VV_Verwendung_Aufruf()

            ' Both depot links use Form_Depot1 and differ only in the eWPart value passed to
            ' AufrufAusMenue.
            Case Is = "NavBarItem_VV_WP" : Form_VV_WP_Aufruf()
            Case Is = "NavBarItem_VV_WP_AW" : Form_VV_WP_AW_Aufruf()

            Case Is = "NavBarItem_VV_Assets" : Form_VV_Assets_Aufruf()

            ' Entwicklung and the HVE link further down both build Form_VermEntw_Chart, but only
            ' the HVE routine skips rebuilding when that view already appears active.
            Case Is = "NavBarItem_VV_Entwicklung" : Form_VV_Entwicklung_Aufruf()

                ' -------------------------------------------- Einnahmen/Ausgaben --------------------------------------------------------         
            Case Is = "NavBarItem_EA_EinAus" : Form_EA_Aufruf()
            Case Is = "NavBarItem_EA_Diagramme" : Form_EA_Chart_Aufruf()
            ' The item name contains "ü" and must match the designer name character for character.
            Case Is = "NavBarItem_EA_Jahresübersicht" : Form_EA_Jahresuebersicht_Aufruf()

            Case Is = "NavBarItem_EA_Kontoumsaetze" : Form_EA_Kontoumsaetze_Aufruf()
            Case Is = "NavBarItem_EA_chrono" : Form_EA_chrono_Aufruf()

            Case Is = "NavBarItem_EA_EinKapVerm" : Form_EA_Kapitalertraege_Aufruf()
            Case Is = "NavBarItem_EA_Freistellungsauftraege" : Form_EA_Freistellungsauftraege_Aufruf()

                ' -------------------------------------------- Haushaltsrechnung --------------------------------------------------------       
            Case Is = "NavBarItem_HH_EA" : Form_HH_EinAus_Aufruf()
            Case Is = "NavBarItem_HH_Diagramme" : Form_HH_Diagramme_Aufruf()
            Case Is = "NavBarItem_HH_Auswertung" : Form_HH_Auswertung_Aufruf()
            Case Is = "NavBarItem_HH_AusgFilter" : Form_HH_AHS_Aufruf()
            ' The savings ideas link opens through Form_Browser_Aufruf with a key string, as do
            ' the start info and manual handlers below.
            Case Is = "NavBarItem_HH_SparIdeen" : Call Form_Browser_Aufruf("sparideen")

                ' -------------------------------------------- Verträge / Versicherungen / Termine --------------------------------------------------------                   
            Case Is = "NavBarItem_VT_Verträge" : Form_Vertraege_Aufruf()
            Case Is = "NavBarItem_VT_Versicherungen" : Form_Versicherungen_Aufruf()
            Case Is = "NavBarItem_VT_VPartner" : Form_Vertragspartner_Aufruf()
            ' Termine reuses the routine of NavBarItem_AL_AU, so both links produce the same
            ' embedded events view.
            Case Is = "NavBarItem_TT_Termine" : Form_AL_Ereignis_Aufruf()

                ' -------------------------------------------- Einstellungen --------------------------------------------------------                              
            Case Is = "NavBarItem_EI_PS" : Form_so_PersDaten_Aufruf()
            Case Is = "NavBarItem_EI_ProgEinst" : Form_so_Einstellungen_Aufruf()
            Case Is = "NavBarItem_EI_Wertpapiere" : Form_WP_Aufruf()

            ' This name has no underscore after "NavBarItem", unlike its neighbours, and has to be
            ' matched as written.
            Case Is = "NavBarItemWaehrungen" : Form_Waehrungen_Aufruf()

            Case Is = "NavBarItem_EI_VersAng" : Form_EI_VersAng_Aufruf()
                ' -------------------------------------------- Sonstiges --------------------------------------------------------       
            Case Is = "NavBarItem_DE_ReportAuswahl" : Form_ReportAuswahl_Aufruf()
            Case Is = "NavBarItem_AY_ZI" : Form_AY_ZI_Aufruf()
            Case Is = "NavBarItem_AY_Analyse" : Form_AY_Analyse_Aufruf()
            Case Is = "NavBarItem_AY_Analyse_Strategie" : Form_AY_Analyse_Strategie_Aufruf()
            Case Is = "NavBarItem_VV_HVE" : Form_AY_HVE_Aufruf()

        End Select
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Wired separately from the central dispatcher, so no wait cursor is set around this call.
    ''' </summary>
    Private Sub NavBarItem_EA_Entwicklung_LinkClicked(ByVal sender As System.Object, _
    ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        Form_EA_Entwicklung_Aufruf()
    End Sub

    ''' <summary>
    ''' Calls the A variant of the personal data routine, not the one the dispatcher uses for
    ''' NavBarItem_EI_PS.
    ''' </summary>
    Private Sub NavBarItem_EI_PSa_LinkClicked(ByVal sender As Object, ByVal e As NavBarLinkEventArgs)
        Call Form_so_PersDaten_AufrufA()
    End Sub

    Private Sub NavBarItemStartInfos_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        Call Form_Browser_Aufruf("startinfos")
    End Sub

    Private Sub NavBarItemHandbuch_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        ' Any exception raised while opening the manual is caught and discarded, so the click
        ' handler itself never propagates it.
        Try
            Call Form_Browser_Aufruf("handbuch")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_Uebersicht_Aufruf()
        ' The current view has to be captured before ActiveWindow1 is overwritten; otherwise the
        ' reference to the outgoing form is lost and cannot be handed to FensterSchliessen.
        ActiveWindowAlt = ActiveWindow1

        Dim FrmU As New Form_Uebersicht()
        ActiveWindow1 = FrmU

        With FrmU
            ' TopLevel must be False before the form is added to PanelF.Controls, because WinForms
            ' throws when a top-level form is added as a child control.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            ' Dock Fill makes the child follow PanelF's size, so the embedded view needs no resize
            ' handling of its own here.
            .Dock = DockStyle.Fill
            Me.PanelF.Controls.Add(FrmU)
            FrmU.Show()
            ' The outgoing view is still a child of PanelF at this point. BringToFront raises the
            ' new one in the z-order so it covers the old one until that is passed on.
            FrmU.BringToFront()
        End With
        ' Only this routine and the next two call NeueAnsichtZeichnen. The rest hand over the old
        ' view without first letting the new one paint.
        NeueAnsichtZeichnen()
        ' The old view is dealt with only after the new one is in place, so PanelF is not left
        ' without a visible view in between.
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ' DoEvents lets the new view paint before the old one is removed. The sidebar is disabled
    ' meanwhile, so queued sidebar clicks cannot start another navigation here.
    Private Sub NeueAnsichtZeichnen()
        NavBarControl1.Enabled = False
        Try
            System.Windows.Forms.Application.DoEvents()
        Finally
            NavBarControl1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Embeds Form_Ereignisse and loads it through Aufruf rather than Show. Serves both the AL_AU
    ''' and TT_Termine links.
    ''' </summary>
    Private Sub Form_AL_Ereignis_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        Dim frmE As New Form_Ereignisse()
        ActiveWindow1 = frmE

        With frmE
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.PanelF.Controls.Add(frmE)
            ' Aufruf runs after the form has already been added to PanelF, so its loading happens
            ' with the form in its final parent.
            frmE.Aufruf()
            frmE.BringToFront()
        End With
        NeueAnsichtZeichnen()
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Public, unlike most routines here, so code outside Form_Main can switch to the documents
    ''' view as well.
    ''' </summary>
    Public Sub Form_UE_Dokumente_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        Dim frmS As New Form_Dokumente_alle()
        ActiveWindow1 = frmS

        With frmS
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            Me.PanelF.Controls.Add(frmS)
            frmS.Show()
            frmS.BringToFront()
        End With
        NeueAnsichtZeichnen()
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ' ##############################################################
    ' ############# Vermögensverwaltung Form ########################
    ' ##############################################################

    Friend Sub Form_VV_Aufruf()
        ' Friend makes this switch reachable from elsewhere in the assembly. From here on the
        ' routines skip NeueAnsichtZeichnen and go straight from BringToFront to
        ' FensterSchliessen.
        ActiveWindowAlt = ActiveWindow1

        Dim frmVV As New Form_VVBilanz()
        ActiveWindow1 = frmVV

        With frmVV
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(frmVV)
            ' Inside the With block .Aufruf targets frmVV, and it runs after docking so the form
            ' loads already inside PanelF.
            .Aufruf()
            frmVV.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_Verm_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        ' Argument 1 is what separates this view from Form_Verb_Aufruf, which passes 2 to the same
        ' constructor.
        Dim fVerm As New Form_Verm(1)
        ActiveWindow1 = fVerm

        With fVerm
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fVerm)
            .Aufruf()
            fVerm.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_Verb_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        ' Same steps as Form_Verm_Aufruf; only the constructor argument differs, 2 here.
        Dim fVerm As New Form_Verm(2)
        ActiveWindow1 = fVerm

        With fVerm
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fVerm)
            .Aufruf()
            fVerm.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_VV_Chart_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        Dim fVV As New Form_VermVerbChart()
        ActiveWindow1 = fVV

        With fVV
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fVV)
            .Aufruf()
            fVV.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_VV_Anlagediagramm_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        ' The Anlagediagramm link is served by Form_ChartLaufzeiten, loaded through its Aufruf
        ' method.
        Dim FChL As New Form_ChartLaufzeiten()
        ActiveWindow1 = FChL

        With FChL
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FChL)
            .Aufruf()
            FChL.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

#Region "Sicherheit Chart Aufrufe"

    ''' <summary>
    ''' Liquiditaet passes 2 to Form_SLK_Chart2.Aufruf, Sicherheit passes 1 and Verwendung 3. The
    ''' three routines differ only in that argument.
    ''' </summary>
    Private Sub Form_VV_Liquiditaet_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        Dim FSC As New Form_SLK_Chart2()
        ActiveWindow1 = FSC

        With FSC
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FSC)
            .Aufruf(2)
            FSC.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_VV_Sicherheit_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        Dim FSC As New Form_SLK_Chart2()
        ActiveWindow1 = FSC

        With FSC
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FSC)
            .Aufruf(1)
            FSC.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_VV_Verwendung_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        ' Unlike its two siblings, this routine disables the sidebar and sets the wait cursor
        ' around the chart load, so no other link can be clicked while Aufruf(3) runs.
        NavBarControl1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim FSC As New Form_SLK_Chart2()
        ActiveWindow1 = FSC

        With FSC
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FSC)
            .Aufruf(3)
            ' Sidebar and cursor are restored as soon as Aufruf returns, before the old view is
            ' passed on. This also ends the wait cursor set by navBar_LinkClicked at this point
            ' rather than at the end of the dispatch.
            NavBarControl1.Enabled = True
            Cursor = Cursors.Default
            FSC.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_VV_Rendite_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        ' Rendite has its own form type and is loaded through a parameterless Aufruf.
        Dim fchrtRend As New Form_Rendite()
        ActiveWindow1 = fchrtRend

        With fchrtRend
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fchrtRend)
            .Aufruf()
            fchrtRend.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub
#End Region

#Region "Vermögensdiagramm Museum"
    ''' <summary>
    ''' Shows Form_VermEntw_Chart with a plain Show. Unlike Form_AY_HVE_Aufruf there is no check for
    ''' an already active view, so each click builds a new instance.
    ''' </summary>
    Private Sub Form_VV_Entwicklung_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        Dim fEntw As New Form_VermEntw_Chart
        ActiveWindow1 = fEntw

        With fEntw
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fEntw)
            .Show()
            fEntw.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub
#End Region

#Region "Wertpapiere Liste "
    Private Sub Form_VV_WP_Aufruf()
        ActiveWindowAlt = ActiveWindow1

        ' The wait cursor and disabled sidebar bracket the depot load in AufrufAusMenue, and both
        ' are lifted before the old view is released.
        Cursor = Cursors.WaitCursor
        NavBarControl1.Enabled = False

        Dim fWP As New Form_Depot1
        ActiveWindow1 = fWP

        With fWP
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fWP)
            ' Passes eAenderArt.Aendern, eWPart.WP and eAbsender.Menue. The Aktienwerte routine
            ' below is identical except for eWPart.AW.
            .AufrufAusMenue(M_Prog.eAenderArt.Aendern, M_Prog.eWPart.WP, M_Prog.eAbsender.Menue)
            NavBarControl1.Enabled = True
            Cursor = Cursors.Default
            fWP.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()

    End Sub
#End Region

#Region "Aktienwerte Liste "
    Private Sub Form_VV_WP_AW_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        NavBarControl1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim fAW As New Form_Depot1
        ActiveWindow1 = fAW

        With fAW
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fAW)
            ' Same call as the Wertpapiere routine with eWPart.AW in place of eWPart.WP.
            .AufrufAusMenue(M_Prog.eAenderArt.Aendern, M_Prog.eWPart.AW, M_Prog.eAbsender.Menue)
            NavBarControl1.Enabled = True
            Cursor = Cursors.Default
            fAW.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()

    End Sub
#End Region

#Region "Assets Liste "
    Private Sub Form_VV_Assets_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        ' The sidebar is disabled and the wait cursor shown while Form_Assets.Aufruf loads. Both
        ' are restored before BringToFront.
        NavBarControl1.Enabled = False
        Cursor = Cursors.WaitCursor

        Dim fAss As New Form_Assets()
        ActiveWindow1 = fAss

        With fAss
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fAss)
            .Aufruf()
            NavBarControl1.Enabled = True
            Cursor = Cursors.Default
            fAss.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()

    End Sub
#End Region

#Region "Anlageverlauf"
    Private Sub Form_AY_HVE_Aufruf()
        ' If ActiveWindow1 is Nothing, the nested If skips the Name access and navigation goes
        ' ahead. Otherwise a Name equal to the string ends the routine and nothing is rebuilt.
        If ActiveWindow1 IsNot Nothing Then
            ' The guard compares the form's Name property, not its type, so the string has to
            ' equal the Name that the target form actually carries.
            If ActiveWindow1.Name = "Form_VermentwicklungChart" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim fEntw As New Form_VermEntw_Chart()
        ActiveWindow1 = fEntw

        With fEntw
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fEntw)

            fEntw.Show()
            fEntw.BringToFront()
        End With
        ' In this routine and the Einnahmen/Ausgaben routines after it, Me.Activate runs before
        ' FensterSchliessen, the reverse of the earlier routines.
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub
#End Region


    ' ##############################################################
    ' ############# Einnahmen / Ausgabe Form ########################
    ' ##############################################################

    Private Sub Form_EA_Aufruf()
        ' Plain embedding of Form_EinnAusg with no guard, so a repeated click replaces the view
        ' with a new instance.
        ActiveWindowAlt = ActiveWindow1

        Dim frmEinnAusg As New Form_EinnAusg()
        ActiveWindow1 = frmEinnAusg

        With frmEinnAusg
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(frmEinnAusg)
            .Aufruf()
            frmEinnAusg.BringToFront()
        End With

        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_EA_Chart_Aufruf()
        ' Repeated clicks on the chart link are ignored while a view named Form_EinAusChart is
        ' active.
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_EinAusChart" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim FEAChart As New Form_EinAusChart()
        ActiveWindow1 = FEAChart

        With FEAChart
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FEAChart)

            FEAChart.Aufruf()
            FEAChart.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_EA_Jahresuebersicht_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_EinAusJahresuebersicht" Then
                Exit Sub
            End If
        End If
        ' The wait cursor is set only after the guard, so a click on the already active view
        ' leaves the cursor alone here. It is reset at the very end, after FensterSchliessen.
        Cursor = Cursors.WaitCursor
        ActiveWindowAlt = ActiveWindow1

        Dim FEAChart As New Form_EinAusJahresuebersicht()
        ActiveWindow1 = FEAChart

        With FEAChart
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FEAChart)

            FEAChart.Aufruf()
            FEAChart.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
        Cursor = Cursors.Default
    End Sub

    Private Sub Form_EA_Kontoumsaetze_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_EinAus_Umsatzliste" Then
                Exit Sub
            End If
        End If
        Cursor = Cursors.WaitCursor
        ' The sidebar is reached through M_Prog.MainForm rather than Me. It stays disabled only
        ' while Aufruf loads and is re-enabled before BringToFront.
        M_Prog.MainForm.NavBarControl1.Enabled = False
        ActiveWindowAlt = ActiveWindow1

        Dim FUmsKonto As New Form_EinAus_Umsatzliste()
        ActiveWindow1 = FUmsKonto

        With FUmsKonto
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FUmsKonto)

            FUmsKonto.Aufruf()
            M_Prog.MainForm.NavBarControl1.Enabled = True

            FUmsKonto.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
        Cursor = Cursors.Default
    End Sub

    Private Sub Form_EA_chrono_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            ' Same steps as the account turnover routine, but with Form_EinAus_Umsatzliste2, and
            ' the guard checks that form's name.
            If ActiveWindow1.Name = "Form_EinAus_Umsatzliste2" Then
                Exit Sub
            End If
        End If
        Cursor = Cursors.WaitCursor
        M_Prog.MainForm.NavBarControl1.Enabled = False
        ActiveWindowAlt = ActiveWindow1

        Dim FUmsKonto As New Form_EinAus_Umsatzliste2()
        ActiveWindow1 = FUmsKonto

        With FUmsKonto
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(FUmsKonto)

            FUmsKonto.Aufruf()
            M_Prog.MainForm.NavBarControl1.Enabled = True

            FUmsKonto.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
        Cursor = Cursors.Default
    End Sub

    Private Sub Form_EA_Freistellungsauftraege_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            ' Repeated clicks are ignored while a view named Form_Freistellungsauftraege is
            ' active; otherwise the form is embedded and shown with Show.
            If ActiveWindow1.Name = "Form_Freistellungsauftraege" Then
                Exit Sub
            End If
        End If
        ActiveWindowAlt = ActiveWindow1

        Dim fFrei As New Form_Freistellungsauftraege()
        ActiveWindow1 = fFrei

        With fFrei
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fFrei)
            .Show()
            fFrei.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_EA_Kapitalertraege_Aufruf()
        If ActiveWindow1 IsNot Nothing Then
            If ActiveWindow1.Name = "Form_Kapitalertraege" Then
                Exit Sub
            End If
        End If
        ' Here the wait cursor spans the whole switch, from after the guard until the old view has
        ' been passed to FensterSchliessen.
        Cursor = Cursors.WaitCursor
        ActiveWindowAlt = ActiveWindow1

        Dim fEK As New Form_Kapitalertraege()
        ActiveWindow1 = fEK

        With fEK
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(fEK)
            .Show()
            fEK.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
        Cursor = Cursors.Default
    End Sub

End Class
