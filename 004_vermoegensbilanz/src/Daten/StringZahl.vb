' Pairs a text with a number as a value type and orders entries by the number only, ignoring the
' text.
Namespace Daten
''' <summary>
''' Enth‰lt eine Zeichenkette und eine Zahl
''' </summary>
Friend Structure StringZahl
    Implements IComparable(Of StringZahl)

    ''' <summary>
    ''' The Integer argument is widened to Double when stored, so Zahl returns 3 as 3.0, and the
    ''' setter also accepts fractions.
    ''' </summary>
    Public Sub New(ByVal Zeichenkette_ As String, ByVal Zahl_ As Integer)
        _Zeichenkette = Zeichenkette_
        _Zahl = Zahl_
    End Sub

    Public Property Zeichenkette() As String
        Get
            Return _Zeichenkette
        End Get

        Set(ByVal value As String)
            _Zeichenkette = value
        End Set
    End Property
    Public Property Zahl() As Double
        Get
            Return _Zahl
        End Get

        Set(ByVal value As Double)
            _Zahl = value
        End Set
    End Property


    Private _Zeichenkette As String
    Private _Zahl As Double

    ''' <summary>
    ''' Double.CompareTo ranks NaN below every other value, so a NaN set through Zahl sorts first.
    ''' </summary>
    Public Overloads Function CompareTo(ByVal other As StringZahl) As Integer Implements System.IComparable(Of StringZahl).CompareTo
        Return _Zahl.CompareTo(other._Zahl)
    End Function


End Structure
End Namespace
