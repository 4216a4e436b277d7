' Stand-in for the RalvibexVbLib library, which can't be had: a month calendar, written from its
' callers in src/ (see the README).

Public Class RalvibexCalendar
  Inherits MonthCalendar

  ''' <summary>Raised when the user picks a day, with that day and the time of day shown.</summary>
  Public Event evNewDate(dt As Date)

  Private m_dtShown As Date = Now

  Public Sub New()
    SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    ' Mono's MonthCalendar leaves out the days at many font sizes (8.25 among them), not at 8.
    Font = New Font(Font.FontFamily, 8)
  End Sub

  ''' <summary>A transparent colour, which would hide the days, paints them in the default one.</summary>
  Public Overrides Property ForeColor As Color
    Get
      Return If(MyBase.ForeColor.A = 0, DefaultForeColor, MyBase.ForeColor)
    End Get
    Set(value As Color)
      MyBase.ForeColor = value
    End Set
  End Property

  ''' <summary>Shows the date of dt, where the calendar reaches it, and keeps its time of day.</summary>
  Friend Sub ShowTime(dt As Date)
    m_dtShown = dt
    If dt >= MinDate AndAlso dt <= MaxDate AndAlso SelectionStart.Date <> dt.Date Then SetDate(dt)
  End Sub

  Protected Overrides Sub OnDateSelected(e As DateRangeEventArgs)
    MyBase.OnDateSelected(e)
    RaiseEvent evNewDate(e.Start.Date + m_dtShown.TimeOfDay)
  End Sub

End Class
