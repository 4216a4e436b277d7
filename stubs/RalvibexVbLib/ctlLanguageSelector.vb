' Stand-in for the RalvibexVbLib library, which can't be had: a button per language file, written
' from its callers in src/ (see the README).

Public Class ctlLanguageSelector
  Inherits UserControl

  ''' <summary>Raised when the mouse button is released over a language's button.</summary>
  Public Event evMouseUp()

  Public Property ButtonCnt As Integer = 10

  Public Sub New()
    AddHandler evLanguage, AddressOf AddButtons
  End Sub

  ' Up to ButtonCnt buttons, one per language file, made once the first language has loaded.
  Private Sub AddButtons()
    If Controls.Count > 0 Then Exit Sub
    Dim asCodes() As String = LanguageCodes()
    For i As Integer = 0 To Math.Min(ButtonCnt, asCodes.Length) - 1
      Dim sCode As String = asCodes(i)
      Dim cb As New Button With {.Text = sCode, .Bounds = New Rectangle(0, i * 24, Width, 24),
                                 .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
      AddHandler cb.Click, Sub() LoadLanguage(sCode)
      AddHandler cb.MouseUp, Sub() RaiseEvent evMouseUp()
      Controls.Add(cb)
    Next
  End Sub

End Class
