' Stand-in for the RalvibexVbLib library, which can't be had: the base form of ValvaFen's windows,
' written from its callers in src/ (see the README).

Public Class RalvibexVbForm
  Inherits Form

  Public Event evNewFontSize()

  ' Every RalvibexVbForm from its creation to its close, for the library calls that reach them all.
  Friend Shared ReadOnly m_lstOpenForms As New List(Of RalvibexVbForm)
  ' ShowAlways, since with no window manager (Xvfb) Mono never counts the window as active.
  Friend ReadOnly m_ttTexts As New ToolTip() With {.ShowAlways = True}

  Public Sub New()
    m_lstOpenForms.Add(Me)
  End Sub

  Friend Sub RaiseNewFontSize()
    RaiseEvent evNewFontSize()
  End Sub

  ''' <summary>Sets ctl's Text from the part of its Tag before ";" and its tooltip from the part
  ''' after it, then does the same for its children.</summary>
  Friend Sub ApplyLanguage(ctl As Control)
    Dim asParts() As String = (CStr(ctl.Tag) & "").Split(";"c)
    Dim sText As String = FillRows(asParts(0))
    If sText <> "" Then ctl.Text = sText
    If asParts.Length > 1 Then
      sText = FillRows(asParts(1))
      If sText <> "" Then m_ttTexts.SetToolTip(ctl, sText)
    End If
    For Each ctlChild As Control In ctl.Controls
      ApplyLanguage(ctlChild)
    Next
  End Sub

  Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
    MyBase.OnFormClosed(e)
    m_lstOpenForms.Remove(Me)
    If Not HoldInstance Then Terminate("Form " & Name & " closed")
  End Sub

End Class
