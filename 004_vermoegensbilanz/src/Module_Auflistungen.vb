' Demonstrates .NET collection classes: an ArrayList shown in a message box, a SortedList printed
' before and after index-based edits, and stubs that only create a List, Queue and Hashtable.
Option Explicit On
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Windows.Forms

Module Module_Auflistungen

  Public Sub TestArrayList()
    Dim value As Object
    Dim ar As ArrayList
    ar = New ArrayList
    ar.Add("Wolfgang")
    ar.Add("Gabi")
    ' Inserting at index 1 shifts Gabi down, so the box shows Wolfgang, Hans, Gabi.
    ar.Insert(1, "Hans")

    Dim s As String
    s = ""
    'Liste durchlaufen: 
    For Each value In ar
      s &= value.ToString() & vbCrLf
    Next

    MsgBox(s)
  End Sub

  Public Sub TestListOf()

    ' A list of DateTime objects: 
    Dim l As New List(Of Date)
    l.Add(Today)

  End Sub

  Public Sub TestQUEUE()
    ' System.Collections.Queue.


    Dim quee As New Queue()

  End Sub

  Public Sub TestHashTable()
    ' System.Collections.Hashtable
    Dim ht As New Hashtable()

  End Sub

  Public Sub TestSortedList()
    ' System.Collections.SortedList
    Dim value As Object

    Dim qlSortedList As SortedList

    qlSortedList = New SortedList
    With qlSortedList
      .Add(10, "Barock")
      .Add(34, "Klassizismus")
      .Add(47, "Biedermeier")
      .Add(18, "Art Déco")
      .Add(24, "Bauhaus")
      .Add(37, "Zwanziger Jahre")
      .Add(61, "Dreissiger Jahre")
      .Add(48, "Sechziger Jahre")
      .Add(36, "Neue Sachlichkeit")
      .Add(91, "Siebziger Jahre")
      .Add(12, "Memphis")
      .Add(52, "Rattan")
      .Add(26, "Minimalismus")
    End With

    ' Values come out ordered by numeric key, not insertion order: Barock (10), Memphis (12), Art
    ' Déco (18).
    For Each value In qlSortedList.Values
      Console.WriteLine(value.ToString)
    Next

    Console.WriteLine("-------------------")
    ' Index 3 is the fourth-smallest key, 24, so Bauhaus is replaced.
    qlSortedList.SetByIndex(3, "*** geändert ***")
    qlSortedList.Add(38, "*** neu ***")
    ' Key 38 sorts after 37, so index 5 is still key 34 and Klassizismus is removed.
    qlSortedList.RemoveAt(5)

    For Each value In qlSortedList.Values
      Console.WriteLine(value.ToString)
    Next

    Console.ReadLine()


  End Sub

End Module
