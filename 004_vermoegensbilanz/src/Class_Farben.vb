''' <summary>
''' Maps a numeric key to a display colour. The values 1 to 9 and 21 to 24 are fixed slots, and
''' nine-digit codes pick a colour by a single value or an inclusive range. The first matching Case
''' wins and anything unmatched is White. So 102020150 gives (198, 215, 156), while 102020250, which
''' lies between the ranges ending at 102020200 and starting at 102020300, falls to White. Several
''' ranges share a colour: 102020300–102020399, 102030000–102039999 and 102040000 all give (148,
''' 205, 82). Range ends are exact, so 105990000 matches but 105990001 is White.
''' </summary>
Public Class Class_Farben
    Shared Function GetColor(ByVal VNR As Long) As Drawing.Color

        Select Case VNR
            Case 1
                GetColor = System.Drawing.Color.WhiteSmoke
            Case 2
                GetColor = System.Drawing.Color.GreenYellow
            Case 3 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(222, 215, 198)
            Case 4 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(214, 223, 239)
            Case 5 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(247, 190, 140)
            Case 6 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(237, 233, 229)
            Case 7 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(198, 190, 148)
            Case 8 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(254, 192, 0)
            Case 9 'Bilanzgrund
                GetColor = System.Drawing.Color.FromArgb(253, 255, 0)
            Case 21 'WKZuordnungsname
                GetColor = System.Drawing.Color.Red
            Case 22 'WKZuordnungsname
                GetColor = System.Drawing.Color.RosyBrown
            Case 23 'WKZuordnungsname
                GetColor = System.Drawing.Color.DarkGoldenrod
            Case 24 'WKZuordnungsname
                GetColor = System.Drawing.Color.Yellow
            Case 201000000 'Kontoklassen
                GetColor = System.Drawing.Color.LightGray
            Case 102010100, 102010300 'flüssige Mittel
                GetColor = System.Drawing.Color.FromArgb(239, 239, 222)
            Case 102010200
                GetColor = System.Drawing.Color.FromArgb(214, 231, 181)
            Case 102020100 To 102020200 'cAnlagebreich 102020100 'Anlagen gebunden, 102020200 'Anlagen lose
                GetColor = System.Drawing.Color.FromArgb(198, 215, 156)
            Case 102020300 To 102020399 'cAnlagebreich 102020300 'Anlagen fallend
                GetColor = System.Drawing.Color.FromArgb(148, 205, 82)
            Case 102020400 To 102020499
                GetColor = System.Drawing.Color.FromArgb(148, 207, 222)
            Case 102030000 To 102039999 'cAnlagebreich 102030000 'Edelmetalle
                GetColor = System.Drawing.Color.FromArgb(148, 205, 82)
            Case 102040000 To 102040000 'cAnlagebreich 102040000 'Immobilienfonds
                GetColor = System.Drawing.Color.FromArgb(148, 205, 82)
            Case 103000000 'Hypothekenkonten(-bereich) 
                GetColor = System.Drawing.Color.FromArgb(222, 215, 198)
            Case 104010000 To 104019999 'cSchuldenkontenbereich 104010000 'kurzr. Kredite, Kontoüberzüge
                GetColor = System.Drawing.Color.FromArgb(214, 223, 239)
            Case 104020000 To 104099999 'cSchuldenkontenbereich 104020000 'langfr. Kredite, Hypotheken, Leasing
                GetColor = System.Drawing.Color.FromArgb(189, 207, 222)
            '--- Ausgabenkonten-Kategorien
            Case 105010000 To 105019999
                GetColor = System.Drawing.Color.FromArgb(247, 231, 214)
            Case 105020000 To 105029999
                GetColor = System.Drawing.Color.FromArgb(247, 190, 140)
            Case 105030000 To 105049999
                GetColor = System.Drawing.Color.FromArgb(255, 215, 181)
            Case 105050000 To 105990000
                GetColor = System.Drawing.Color.FromArgb(245, 154, 64)
            Case 203000000 To 203990000 'cKontotypKatIDAktuellerUmsatz
                GetColor = System.Drawing.Color.FromArgb(237, 233, 229)
            Case 202010000 To 202019900 'cKontotypKatIDAnlagenbestand
                GetColor = System.Drawing.Color.FromArgb(198, 190, 148)
            Case 202020000 To 202029900
                GetColor = System.Drawing.Color.FromArgb(198, 190, 148)
            Case 108000000 To 108990000 'cKontoklasseIDEinnahmen
                GetColor = System.Drawing.Color.FromArgb(254, 192, 0)
            Case 209000000 'cKontotypKatIDNeuesKonto
                GetColor = System.Drawing.Color.Cornsilk
            Case Else
                GetColor = System.Drawing.Color.White
        End Select

    End Function
End Class
