' Holds a date, a text and an amount as a value type, ordered by date alone. It defines no
' ToString of its own, so it prints as its type name.
Namespace Daten
''' <summary>
''' Enth‰lt ein Datum, eine Zeichenkette und einen Betrag
''' </summary>
Friend Structure DatumStringBetrag
    Implements IComparable(Of DatumStringBetrag)

    Public Sub New(ByVal Datum_ As Date, ByVal Zeichenkette_ As String, ByVal Betrag_ As Double)
        _Datum = Datum_
        _Zeichenkette = Zeichenkette_
        _Betrag = Betrag_
    End Sub

    Public Property Datum() As Date
        Get
            Return _Datum
        End Get

        Set(ByVal value As Date)
            _Datum = value
        End Set
    End Property
    Public Property Zeichenkette() As String
        Get
            Return _Zeichenkette
        End Get

        Set(ByVal value As String)
            _Zeichenkette = value
        End Set
    End Property
    Public Property Betrag() As Double
        Get
            Return _Betrag
        End Get

        Set(ByVal value As Double)
            _Betrag = value
        End Set
    End Property

    ''' <summary>
    ''' A default instance leaves this field Nothing, so callers reading Zeichenkette must allow for
    ''' that.
    ''' </summary>
    Private _Zeichenkette As String
    Private _Betrag As Double
    Private _Datum As Date

    ''' <summary>
    ''' Text and amount take no part in the comparison, so entries with the same date compare as 0.
    ''' </summary>
    Public Overloads Function CompareTo(ByVal other As DatumStringBetrag) As Integer Implements System.IComparable(Of DatumStringBetrag).CompareTo
        Return _Datum.CompareTo(other._Datum)
    End Function


End Structure
End Namespace
