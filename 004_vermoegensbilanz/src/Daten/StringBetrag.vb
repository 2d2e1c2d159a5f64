Namespace Daten
''' <summary>
''' Enth‰lt eine Zeichenkette und einen Betrag
''' </summary>
Friend Structure StringBetrag
    Implements IComparable(Of StringBetrag)

    Public Sub New(ByVal Zeichenkette_ As String, ByVal Betrag_ As Double)
        _Zeichenkette = Zeichenkette_
        _Betrag = Betrag_
    End Sub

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


    Private _Zeichenkette As String
    Private _Betrag As Double

    ''' <summary>
    ''' Orders by text only, and the amount is ignored. On a default value _Zeichenkette is Nothing,
    ''' and Nothing on either side sorts first.
    ''' </summary>
    Public Overloads Function CompareTo(ByVal other As StringBetrag) As Integer Implements System.IComparable(Of StringBetrag).CompareTo
        Return String.Compare(_Zeichenkette, other._Zeichenkette)
    End Function


End Structure
End Namespace
