Public Class Form_RTF
   
   Public Sub New()

      ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
      InitializeComponent()

      ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
      M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

   End Sub

   Public Sub Aufruf(ByVal Ueberschrift As String, ByVal sPfad As String)

      LabelUEBS.Text = Ueberschrift

      ' On a missing or non-RTF file only a message appears; the window still opens.
      Try
         RichTextBox1.LoadFile(sPfad)
      Catch ex As Exception
         MessageBox.Show(ex.Message, "Fehler")
      End Try
      Me.Show()

   End Sub
End Class
