' Holds a date with an amount as a value type. Instances sort by date alone and print as the short
' date followed by the formatted amount.
Namespace Daten
''' <summary>
''' Enth‰lt ein Datum und einen Betrag
''' </summary>
Friend Structure DatumBetrag
    Implements IComparable(Of DatumBetrag)

    Public Sub New(ByVal Datum_ As Date, ByVal Betrag_ As Double)
        _Datum = Datum_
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
    Public Property Betrag() As Double
        Get
            Return _Betrag
        End Get

        Set(ByVal value As Double)
            _Betrag = value
        End Set
    End Property

    Private _Datum As Date
    Private _Betrag As Double

    ''' <summary>
    ''' Only the dates are compared, so two entries with the same date but different amounts compare
    ''' as equal (0).
    ''' </summary>
    Public Overloads Function CompareTo(ByVal other As DatumBetrag) As Integer Implements System.IComparable(Of DatumBetrag).CompareTo
        Return _Datum.CompareTo(other._Datum)
    End Function

    Public Overrides Function ToString() As String
        ' The short date follows the current culture. The "n" format adds group separators, so
        ' under en-US 1234.5 becomes 1,234.50.
        Return _Datum.ToShortDateString & " | " & Format(_Betrag, "n")
    End Function

End Structure
End Namespace
