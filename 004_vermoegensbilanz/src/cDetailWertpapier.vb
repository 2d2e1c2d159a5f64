' Holds one securities detail record in memory as private fields with plain read/write properties;
' the partial part alongside it fills these fields from the DetailWertpapier table and writes them
' back. Every field starts at a sentinel (Double.MinValue for numbers, Guid.Empty, empty string,
' Date.MinValue) that the loading code also stores for NULL columns. A property holding its
' sentinel therefore means no value, whether the object is new or was loaded from a NULL column.
' The properties store and return values without checks or derived calculations.
Imports DevExpress.XtraRichEdit

''' <summary>
''' Declared without Partial; VB accepts this as long as one part carries the keyword, and both
''' parts merge into one class.
''' </summary>
Public Class cDetailWertpapier

#Region " Deklarationen "
    ''' <summary>
    ''' Has no initializer, so it starts as Guid.Empty. That makes reading a no-op and makes update
    ''' or delete throw until a key is set or a Neu save generates one.
    ''' </summary>
    Private _ID As Guid
    ''' <summary>
    ''' Double.MinValue marks an unset number, but it is still a real value, so arithmetic on it
    ''' runs without error. For example, Stueck times AktKurs with both unset overflows to positive
    ''' infinity, and adding an ordinary amount to it still gives Double.MinValue.
    ''' </summary>
    Private _Stueckzins As Double = Double.MinValue
    Private _Kaufspesen As Double = Double.MinValue
    Private _AktKurs As Double = Double.MinValue
    ''' <summary>
    ''' Guid.Empty here matches the value that loading stores for a NULL ID__IDDepot.
    ''' </summary>
    Private _IDDepot As Guid = Guid.Empty
    ''' <summary>
    ''' Strings use "" as their empty marker, and loading never leaves Nothing in them, though the
    ''' setters accept Nothing.
    ''' </summary>
    Private _Notizen As String = ""
    Private _Stueck As Double = Double.MinValue
    Private _DSKSpesen As Double = Double.MinValue
    Private _ErtragB As Double = Double.MinValue
    Private _Stueckverkauft As Double = Double.MinValue
    Private _Einstandskurs As Double = Double.MinValue
    Private _Rueckkaufswert As Double = Double.MinValue
    Private _Gewinnschwelle As Double = Double.MinValue
    Private _investiert As Double = Double.MinValue
    Private _investiertoG As Double = Double.MinValue
    Private _GewinnVerlust As Double = Double.MinValue
    Private _Stand As Double = Double.MinValue
    Private _Rendite As Double = Double.MinValue
    Private _GVrealisiert As Double = Double.MinValue
    Private _GVgesamt As Double = Double.MinValue
    Private _StopPKurs As Double = Double.MinValue
    Private _StopPProzent As Double = Double.MinValue
    Private _StopPGewinn As Double = Double.MinValue
    Private _StopMKurs As Double = Double.MinValue
    Private _StopMProzent As Double = Double.MinValue
    Private _StopMGewinn As Double = Double.MinValue
    Private _StopHinweis As String = ""
    Private _Portfolio As String = ""
    ''' <summary>
    ''' Date.MinValue stands for no date, both initially and for a NULL dat_gesperrt_bis.
    ''' </summary>
    Private _gesperrt_bis As Date = Date.MinValue
    ''' <summary>
    ''' The fields from here to _Stand_vS_St map to the columns at the end of the INSERT and UPDATE
    ''' lists and default to the sentinel like the others.
    ''' </summary>
    Private _Quellensteuersatz As Double = Double.MinValue	' GV-Berechnung
    Private _GSteuersatz As Double = Double.MinValue	' GV-Berechnung
    Private _GV As Double = Double.MinValue	' GV-Berechnung
    Private _GVp As Double = Double.MinValue	' GV-Berechnung
    Private _vsVerkSpesen As Double = Double.MinValue	' GV-Berechnung
    Private _maxSteuerabzug As Double = Double.MinValue	' GV-Berechnung
    Private _Stand_vS As Double = Double.MinValue	' GV-Berechnung
    Private _Stand_St As Double = Double.MinValue	' GV-Berechnung
    Private _Stand_vS_St As Double = Double.MinValue	' GV-Berechnung

#End Region

#Region " Properties "

    ''' <summary>
    ''' Setting ID chooses which row the read, update and delete methods address; a Neu save
    ''' overwrites it with a new key.
    ''' </summary>
    Public Property ID() As Guid
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
        Get
            Return _ID
        End Get
    End Property
    ''' <summary>
    ''' Like every property below, this is a direct pass-through to its field: no validation, no
    ''' change notification, and the sentinel comes back unchanged when nothing was set.
    ''' </summary>
    Public Property Stueckzins() As Double
        Set(ByVal Value As Double)
            _Stueckzins = Value
        End Set
        Get
            Return _Stueckzins
        End Get
    End Property
    Public Property Kaufspesen() As Double
        Set(ByVal Value As Double)
            _Kaufspesen = Value
        End Set
        Get
            Return _Kaufspesen
        End Get
    End Property
    Public Property AktKurs() As Double
        Set(ByVal Value As Double)
            _AktKurs = Value
        End Set
        Get
            Return _AktKurs
        End Get
    End Property
    ''' <summary>
    ''' Comparing the value with Guid.Empty is how a caller tells whether a depot key is set.
    ''' </summary>
    Public Property IDDepot() As Guid
        Set(ByVal Value As Guid)
            _IDDepot = Value
        End Set
        Get
            Return _IDDepot
        End Get
    End Property
    ''' <summary>
    ''' Backed by a mem_ column, which is bound as VarChar when saved.
    ''' </summary>
    Public Property Notizen() As String
        Set(ByVal Value As String)
            _Notizen = Value
        End Set
        Get
            Return _Notizen
        End Get
    End Property
    Public Property Stueck() As Double
        Set(ByVal Value As Double)
            _Stueck = Value
        End Set
        Get
            Return _Stueck
        End Get
    End Property
    Public Property DSKSpesen() As Double
        Set(ByVal Value As Double)
            _DSKSpesen = Value
        End Set
        Get
            Return _DSKSpesen
        End Get
    End Property
    Public Property ErtragB() As Double
        Set(ByVal Value As Double)
            _ErtragB = Value
        End Set
        Get
            Return _ErtragB
        End Get
    End Property
    ''' <summary>
    ''' Nothing here relates this value to Stueck; any consistency between held and sold pieces is
    ''' up to the caller.
    ''' </summary>
    Public Property Stueckverkauft() As Double
        Set(ByVal Value As Double)
            _Stueckverkauft = Value
        End Set
        Get
            Return _Stueckverkauft
        End Get
    End Property
    Public Property Einstandskurs() As Double
        Set(ByVal Value As Double)
            _Einstandskurs = Value
        End Set
        Get
            Return _Einstandskurs
        End Get
    End Property
    Public Property Rueckkaufswert() As Double
        Set(ByVal Value As Double)
            _Rueckkaufswert = Value
        End Set
        Get
            Return _Rueckkaufswert
        End Get
    End Property
    Public Property Gewinnschwelle() As Double
        Set(ByVal Value As Double)
            _Gewinnschwelle = Value
        End Set
        Get
            Return _Gewinnschwelle
        End Get
    End Property
    ''' <summary>
    ''' investiert and investiertoG are two separately stored amounts; the class computes neither
    ''' from the other.
    ''' </summary>
    Public Property investiert() As Double
        Set(ByVal Value As Double)
            _investiert = Value
        End Set
        Get
            Return _investiert
        End Get
    End Property
    Public Property investiertoG() As Double
        Set(ByVal Value As Double)
            _investiertoG = Value
        End Set
        Get
            Return _investiertoG
        End Get
    End Property
    Public Property GewinnVerlust() As Double
        Set(ByVal Value As Double)
            _GewinnVerlust = Value
        End Set
        Get
            Return _GewinnVerlust
        End Get
    End Property
    Public Property Stand() As Double
        Set(ByVal Value As Double)
            _Stand = Value
        End Set
        Get
            Return _Stand
        End Get
    End Property
    Public Property Rendite() As Double
        Set(ByVal Value As Double)
            _Rendite = Value
        End Set
        Get
            Return _Rendite
        End Get
    End Property
    Public Property GVrealisiert() As Double
        Set(ByVal Value As Double)
            _GVrealisiert = Value
        End Set
        Get
            Return _GVrealisiert
        End Get
    End Property
    Public Property GVgesamt() As Double
        Set(ByVal Value As Double)
            _GVgesamt = Value
        End Set
        Get
            Return _GVgesamt
        End Get
    End Property
    ''' <summary>
    ''' The StopP and StopM groups each hold a price, a percentage and a gain as independent fields;
    ''' setting one does not recompute the other two.
    ''' </summary>
    Public Property StopPKurs() As Double
        Set(ByVal Value As Double)
            _StopPKurs = Value
        End Set
        Get
            Return _StopPKurs
        End Get
    End Property
    Public Property StopPProzent() As Double
        Set(ByVal Value As Double)
            _StopPProzent = Value
        End Set
        Get
            Return _StopPProzent
        End Get
    End Property
    Public Property StopPGewinn() As Double
        Set(ByVal Value As Double)
            _StopPGewinn = Value
        End Set
        Get
            Return _StopPGewinn
        End Get
    End Property
    Public Property StopMKurs() As Double
        Set(ByVal Value As Double)
            _StopMKurs = Value
        End Set
        Get
            Return _StopMKurs
        End Get
    End Property
    Public Property StopMProzent() As Double
        Set(ByVal Value As Double)
            _StopMProzent = Value
        End Set
        Get
            Return _StopMProzent
        End Get
    End Property
    Public Property StopMGewinn() As Double
        Set(ByVal Value As Double)
            _StopMGewinn = Value
        End Set
        Get
            Return _StopMGewinn
        End Get
    End Property
    ''' <summary>
    ''' StopHinweis and Portfolio are backed by txt_ columns and bound as VarChar when saved.
    ''' </summary>
    Public Property StopHinweis() As String
        Set(ByVal Value As String)
            _StopHinweis = Value
        End Set
        Get
            Return _StopHinweis
        End Get
    End Property
    Public Property Portfolio() As String
        Set(ByVal Value As String)
            _Portfolio = Value
        End Set
        Get
            Return _Portfolio
        End Get
    End Property
    ''' <summary>
    ''' Callers detect an unset date by comparing with Date.MinValue.
    ''' </summary>
    Public Property gesperrt_bis() As Date
        Set(ByVal Value As Date)
            _gesperrt_bis = Value
        End Set
        Get
            Return _gesperrt_bis
        End Get
    End Property
    ''' <summary>
    ''' Tax rates are stored exactly as given; the class fixes no scale, so whether 0.25 or 25 is
    ''' meant depends on the code that sets them.
    ''' </summary>
    Public Property Quellensteuersatz() As Double
        Set(ByVal Value As Double)
            _Quellensteuersatz = Value
        End Set
        Get
            Return _Quellensteuersatz
        End Get
    End Property
    Public Property GSteuersatz() As Double
        Set(ByVal Value As Double)
            _GSteuersatz = Value
        End Set
        Get
            Return _GSteuersatz
        End Get
    End Property
    ''' <summary>
    ''' GV is saved to a currency column while GVp is saved to a Double column; they are separate
    ''' fields and are not derived from each other here.
    ''' </summary>
    Public Property GV() As Double
        Set(ByVal Value As Double)
            _GV = Value
        End Set
        Get
            Return _GV
        End Get
    End Property
    Public Property GVp() As Double
        Set(ByVal Value As Double)
            _GVp = Value
        End Set
        Get
            Return _GVp
        End Get
    End Property
    Public Property vsVerkSpesen() As Double
        Set(ByVal Value As Double)
            _vsVerkSpesen = Value
        End Set
        Get
            Return _vsVerkSpesen
        End Get
    End Property
    Public Property maxSteuerabzug() As Double
        Set(ByVal Value As Double)
            _maxSteuerabzug = Value
        End Set
        Get
            Return _maxSteuerabzug
        End Get
    End Property
    ''' <summary>
    ''' Each of the three Stand variants is saved to its own wae_ currency column; none is
    ''' calculated from Stand here.
    ''' </summary>
    Public Property Stand_vS() As Double
        Set(ByVal Value As Double)
            _Stand_vS = Value
        End Set
        Get
            Return _Stand_vS
        End Get
    End Property
    Public Property Stand_St() As Double
        Set(ByVal Value As Double)
            _Stand_St = Value
        End Set
        Get
            Return _Stand_St
        End Get
    End Property
    ''' <summary>
    ''' This is the last field in both the INSERT column list and the parameter list, so a field
    ''' added after it must be appended at the same position in both places.
    ''' </summary>
    Public Property Stand_vS_St() As Double
        Set(ByVal Value As Double)
            _Stand_vS_St = Value
        End Set
        Get
            Return _Stand_vS_St
        End Get
    End Property

#End Region

End Class
