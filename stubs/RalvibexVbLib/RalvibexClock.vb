' Stand-in for the RalvibexVbLib library, which can't be had: a plain digital clock, written from
' its callers in src/ (see the README).

Public Class RalvibexClock
  Inherits Control

  ''' <summary>Raised every second while the clock shows the current time.</summary>
  Public Event evNewTime(dt As Date)

  Public Property AM_DisplayString As String = "AM"
  Public Property PM_DisplayString As String = "PM"
  ''' <summary>Paints a round clock face behind the time.</summary>
  Public Property BackgroundActivated As Boolean

  Private WithEvents m_tmrTick As New Timer With {.Interval = 1000, .Enabled = True}
  Private m_dtTime As Date = Now
  Private m_bRunning As Boolean = True
  Private m_calTied As RalvibexCalendar

  Public Sub New()
    DoubleBuffered = True
    ResizeRedraw = True
  End Sub

  ''' <summary>The calendar then shows the clock's date, and a day picked on it stops the clock on
  ''' that day.</summary>
  Public Sub Tie(cal As RalvibexCalendar)
    m_calTied = cal
    AddHandler cal.evNewDate, AddressOf SetTime
    cal.ShowTime(m_dtTime)
  End Sub

  ''' <summary>Stops the clock on dt.</summary>
  Public Sub SetTime(dt As Date)
    m_bRunning = False
    ShowTime(dt)
  End Sub

  Public Sub StartDisplayingOfCurrentTime()
    m_bRunning = True
    m_tmrTick_Tick(Nothing, EventArgs.Empty)
  End Sub

  Private Sub m_tmrTick_Tick(sender As Object, e As EventArgs) Handles m_tmrTick.Tick
    If Not m_bRunning Then Exit Sub
    ShowTime(Now)
    RaiseEvent evNewTime(m_dtTime)
  End Sub

  Private Sub ShowTime(dt As Date)
    m_dtTime = dt
    If m_calTied IsNot Nothing Then m_calTied.ShowTime(dt)
    Invalidate()
  End Sub

  Protected Overrides Sub OnPaint(e As PaintEventArgs)
    MyBase.OnPaint(e)
    Dim rc As Rectangle = ClientRectangle
    rc.Inflate(-2, -2)
    If BackgroundActivated Then
      e.Graphics.FillEllipse(SystemBrushes.Window, rc)
      e.Graphics.DrawEllipse(SystemPens.ControlDark, rc)
    End If
    Dim sTime As String = m_dtTime.ToString("hh:mm:ss ") &
                          If(m_dtTime.Hour < 12, AM_DisplayString, PM_DisplayString)
    Using fnt As New Font(Font.FontFamily, Math.Max(6, Math.Min(Width, Height) / 12.0F)),
          fmt As New StringFormat With {.Alignment = StringAlignment.Center,
                                        .LineAlignment = StringAlignment.Center}
      e.Graphics.DrawString(sTime, fnt, SystemBrushes.ControlText, ClientRectangle, fmt)
    End Using
  End Sub

End Class
