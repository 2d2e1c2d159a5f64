' Holds one collateral record together with the asset and land-register entry it references, and
' loads or saves them through the shared connection oDB.Conn. Projektdaten_Laden must run first
' because it fixes the change mode and the ID. For a new record it only creates a fresh ID.
' Otherwise it reads the collateral and then follows its non-empty references.
' Projektdaten_Speichern writes only the collateral, inside one transaction, using the mode stored
' by Laden rather than its own argument.
Imports System.Data.OleDb

Public Class Class_Sicherheit

  Public oSicherh As New cSicherheiten
  Public oVerm As New cVermVerb
  Public oGrundbuch As New cGrundbuch

  Private _AenderArt As eAenderArt
  Private _ID As Guid
  Private _ID_Verb As Guid

  Public ReadOnly Property ID() As Guid
    Get
      Return _ID
    End Get
  End Property
  Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID As Guid, ByVal ID_Verb_ As Guid)
    'vom Aufrufer festgestellt, ob es sich um Neuanlage, Aendern oder Loeschen handelt
    _AenderArt = AenderArt
    ' A new record gets a fresh Guid, ignoring the passed ID, and only in this case is the
    ' liability ID kept.
    If AenderArt = eAenderArt.Neu Then
      _ID = Guid.NewGuid
      oSicherh.ID = _ID
      _ID_Verb = ID_Verb_
    Else
      _ID = ID
    End If

    If AenderArt <> eAenderArt.Neu Then

      ' Daten laden --------------------------------------------------
      oSicherh.DatenLesenAusDB(_ID)

      ' Guid.Empty marks a missing reference, so the linked object is left unloaded.
      If oSicherh.Vermoegen <> Guid.Empty Then
        oVerm.DatenLesenAusDB(oSicherh.Vermoegen)
      End If

      If oSicherh.Grundbuch <> Guid.Empty Then
        oGrundbuch.DatenLesenAusDB(oSicherh.Grundbuch)
      End If
    End If
  End Sub
  Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt)
    'wird von Form "DBProjekte" beim Close durchgeführt
    '1:immer neu vor Close machen! 2:zum Übernehmen (Form: "Projekte_uebernehmen"
    oDB.Conn.Open()    ' Report braucht ja --------
    Dim oTrans As OleDbTransaction = oDB.Conn.BeginTransaction
    Try

      '--------------------------------------------------------------------------
      oSicherh.DatenSpeichernInDB(_AenderArt, oTrans)

      ' The connection is closed after commit and after rollback, so it is closed again whichever
      ' way the method ends.
      oTrans.Commit()
      If oDB.Conn.State <> ConnectionState.Closed Then
        oDB.Conn.Close()
      End If

    Catch ex As Exception
      ' The error is logged and the transaction rolled back, but it is not rethrown, so the caller
      ' cannot tell a failed save from a successful one.
      Class_Fehler.Fehler(ex, "class_Sicherheiten > Projektdaten_Speichern")
      oTrans.Rollback()
      If oDB.Conn.State <> ConnectionState.Closed Then
        oDB.Conn.Close()
      End If
    End Try
  End Sub
End Class
