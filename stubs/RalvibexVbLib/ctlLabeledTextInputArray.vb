' Stand-in for the RalvibexVbLib library, which can't be had: rows of a label and a text box,
' written from their callers in src/ (see the README).

Public Class ctlLabeledTextInputArray
  Inherits UserControl

  ''' <summary>Raised on every change of a row's text, typed or set.</summary>
  Public Event evTextChanged(iIdx As Integer, ByRef sText As String)

  Public Property LabelWidth As Integer = 100
  Public Property LabelOffsetY As Integer

  Private ReadOnly m_lstLabels As New List(Of Windows.Forms.Label)
  Private ReadOnly m_lstBoxes As New List(Of TextBox)
  Private m_iRowDistance As Integer

  Public Property Rows As Integer
    Get
      Return m_lstBoxes.Count
    End Get
    Set(value As Integer)
      Controls.Clear()
      m_lstLabels.Clear()
      m_lstBoxes.Clear()
      For i As Integer = 0 To value - 1
        Dim iIdx As Integer = i
        Dim tb As New TextBox With {.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
        AddHandler tb.TextChanged, Sub()
                                     Dim sText As String = tb.Text
                                     RaiseEvent evTextChanged(iIdx, sText)
                                   End Sub
        m_lstLabels.Add(New Windows.Forms.Label)
        m_lstBoxes.Add(tb)
        Controls.Add(m_lstLabels(i))
        Controls.Add(tb)
      Next
      ArrangeRows()
    End Set
  End Property

  ''' <summary>Pixels between two rows; may be negative.</summary>
  Public Property RowDistance As Integer
    Get
      Return m_iRowDistance
    End Get
    Set(value As Integer)
      m_iRowDistance = value
      ArrangeRows()
    End Set
  End Property

  Public Property Label(iIdx As Integer) As String
    Get
      Return m_lstLabels(iIdx).Text
    End Get
    Set(value As String)
      m_lstLabels(iIdx).Text = value
    End Set
  End Property

  Public Property Value(iIdx As Integer) As String
    Get
      Return m_lstBoxes(iIdx).Text
    End Get
    Set(value As String)
      m_lstBoxes(iIdx).Text = value
    End Set
  End Property

  Protected Overrides Sub OnFontChanged(e As EventArgs)
    MyBase.OnFontChanged(e)
    ArrangeRows()
  End Sub

  Private Sub ArrangeRows()
    For i As Integer = 0 To m_lstBoxes.Count - 1
      Dim iHeight As Integer = m_lstBoxes(i).PreferredHeight
      Dim iTop As Integer = i * (iHeight + m_iRowDistance)
      m_lstLabels(i).SetBounds(0, iTop + LabelOffsetY, LabelWidth, iHeight)
      m_lstBoxes(i).SetBounds(LabelWidth, iTop, Math.Max(0, Width - LabelWidth), iHeight)
    Next
  End Sub

End Class
