''' <summary>The jobs of ../shared/JOBS.md, each through the one form Main that Program runs. Every
''' test starts from whatever state the one before it left.</summary>
Public Class MainTests

  Private Const DISPLAYFORMAT As String = "dd.MM.yyyy HH:mm:ss.fff"

  Private Shared Function RowTime(frm As Main) As Date
    Return Date.ParseExact(frm.ltiTimeFormats.Value(0), DISPLAYFORMAT, CultureInfo.InvariantCulture)
  End Function

  ''' <summary>
  ''' Clicks the button only while it reads "Start", so a clock that is already running keeps
  ''' running. The sleep runs outside OnForm and lasts longer than the clock's 1000 ms timer
  ''' interval, so the form's thread can handle at least one tick that shows the current time. A
  ''' sleep inside OnForm would block those ticks.
  ''' </summary>
  Private Shared Sub RunClock()
    OnForm(Sub(frm) If frm.cbStartStop.Text = "Start" Then frm.cbStartStop.PerformClick())
    Threading.Thread.Sleep(1200)
  End Sub

  ''' <summary>Does what the control does on a user's action that code can't raise.</summary>
  Private Shared Sub RaiseOn(ctl As Control, tType As Type, sMethod As String, e As EventArgs)
    ' GetMethod with NonPublic finds the protected On* method on the given type. Invoke still
    ' dispatches virtually, so an override such as RalvibexCalendar.OnDateSelected runs and raises
    ' its event. If sMethod is not found, GetMethod returns Nothing and Invoke throws.
    tType.GetMethod(sMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {e})
  End Sub

  <Fact>
  Public Sub RunningClockShowsTheCurrentMomentInFieldsAndRows()
    RunClock()
    OnForm(Sub(frm)
             Dim dt As Date = RowTime(frm)
             Dim dtUtc As Date = dt.ToUniversalTime()
             ' A window of 0 to 2 seconds allows row 0 to be up to one tick old, plus some slack.
             Assert.InRange((Now - dt).TotalSeconds, 0, 2)
             Assert.Equal(dt.ToString("dd.MM.yyyy HH:mm:ss"), frm.tbDay.Text & "." & frm.tbMonth.Text & "." &
                          frm.tbYear.Text & " " & frm.tbHrs.Text & ":" & frm.tbMin.Text & ":" & frm.tbSec.Text)
             Assert.Equal(dtUtc.ToString(DISPLAYFORMAT), frm.ltiTimeFormats.Value(1))
             Assert.Equal(dt.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz"), frm.ltiTimeFormats.Value(2))
             Assert.Equal(dtUtc.ToString("yyyyMMddHHmmssfff"), frm.ltiTimeFormats.Value(3))
             ' Row 4 may carry whole ticks while row 0 only has milliseconds, so both sides are
             ' cut to milliseconds (10000 ticks) before they are compared.
             Assert.Equal(dtUtc.Ticks \ 10000, CLng(frm.ltiTimeFormats.Value(4)) \ 10000)
             ' Date subtraction ignores Kind, so the 1970 and 1900 epochs count as UTC here, as
             ' they do in DAT_i64ToMs1970 and DAT_i64ToMs1900.
             Assert.Equal((dtUtc - New Date(1970, 1, 1)).Ticks \ 10000, CLng(frm.ltiTimeFormats.Value(5)))
             Assert.Equal((dtUtc - New Date(1900, 1, 1)).Ticks \ 10000, CLng(frm.ltiTimeFormats.Value(6)))
           End Sub)
  End Sub

  <Fact>
  Public Sub StopFreezesTheTimeAndStartFollowsTheLiveTimeAgain()
    RunClock()
    Dim sFrozen As String = Nothing
    OnForm(Sub(frm)
             frm.cbStartStop.PerformClick()
             Assert.Equal("Start", frm.cbStartStop.Text)
             ' Row 0 and the seconds field are joined so that one string shows whether either of
             ' them moved during the sleep.
             sFrozen = frm.ltiTimeFormats.Value(0) & frm.tbSec.Text
           End Sub)
    Threading.Thread.Sleep(1200)
    OnForm(Sub(frm)
             Assert.Equal(sFrozen, frm.ltiTimeFormats.Value(0) & frm.tbSec.Text)
             frm.cbStartStop.PerformClick()
             Assert.Equal("Stop", frm.cbStartStop.Text)
           End Sub)
    Threading.Thread.Sleep(1200)
    OnForm(Sub(frm) Assert.InRange((Now - RowTime(frm)).TotalSeconds, 0, 2))
  End Sub

  <Fact>
  Public Sub FieldsSetTheTimeAndTextThatMakesNoDateTurnsRed()
    RunClock()
    OnForm(Sub(frm)
             frm.tbDay.Text = "24"
             frm.tbMonth.Text = "12"
             frm.tbYear.Text = "2030"
             frm.tbHrs.Text = "18"
             frm.tbMin.Text = "30"
             frm.tbSec.Text = "05"
             Assert.Equal("24.12.2030 18:30:05.000", frm.ltiTimeFormats.Value(0))
             Assert.Equal(New Date(2030, 12, 24, 18, 30, 5).ToUniversalTime().ToString("yyyyMMddHHmmssfff"),
                          frm.ltiTimeFormats.Value(3))
             ' Typing into the fields leaves the clock stopped. Otherwise the next tick would
             ' overwrite the typed time.
             Assert.Equal("Start", frm.cbStartStop.Text)
             ' Both a month out of range and an empty month count as no date.
             For Each sBad As String In {"13", ""}
               frm.tbMonth.Text = sBad
               Assert.Equal(Color.Red, frm.tbMonth.BackColor)
             Next
             frm.tbMonth.Text = "02"
             ' 31.02 is no date, so row 0 keeps the last valid time: month 02 with the earlier day
             ' 24.
             frm.tbDay.Text = "31"
             Assert.Equal(Color.Red, frm.tbDay.BackColor)
             Assert.Equal("24.02.2030 18:30:05.000", frm.ltiTimeFormats.Value(0))
             frm.tbDay.Text = "28"
             Assert.Equal(SystemColors.Window, frm.tbDay.BackColor)
           End Sub)
  End Sub

  <Fact>
  Public Sub RowsThreeToSixSetTheTimeAndKeepTheirText()
    RunClock()
    OnForm(Sub(frm)
             Dim lti As RalvibexVbLib.ctlLabeledTextInputArray = frm.ltiTimeFormats
             ' All four typed texts are the same instant, 2030-12-31 23:50:05 UTC. Row 3 holds its
             ' UTC digits and row 4 its ticks. Row 5 holds 1924991405000 ms since 1970, which is
             ' 1924992000 s at 2031-01-01 minus 595 s. Row 6 adds the 2208988800000 ms between
             ' 1900 and 1970, giving 4133980205000.
             Dim dtLocal As Date = New Date(2030, 12, 31, 23, 50, 5, DateTimeKind.Utc).ToLocalTime()
             Dim asTyped() As String = {"20301231235005000", CStr(dtLocal.ToUniversalTime().Ticks),
                                        "1924991405000", "4133980205000"}
             For i As Integer = 3 To 6
               ' The year is reset before each row, so the year check proves that this row, and
               ' not an earlier one, set the time.
               frm.tbYear.Text = "2000"
               lti.Value(i) = asTyped(i - 3)
               Assert.Equal(asTyped(i - 3), lti.Value(i))
               Assert.Equal(dtLocal.ToString(DISPLAYFORMAT), lti.Value(0))
               Assert.Equal(dtLocal.ToString("yyyy"), frm.tbYear.Text)
               ' Setting one row must leave the typed text of every row from 3 to 6 as it was
               ' typed, not reformatted.
               For j As Integer = 3 To 6
                 Assert.Equal(asTyped(j - 3), lti.Value(j))
               Next
             Next
             Assert.Equal("Start", frm.cbStartStop.Text)
           End Sub)
  End Sub

  <Fact>
  Public Sub RowsZeroToTwoSetNothingAndTextThatIsNoTimeDoesNotFail()
    OnForm(Sub(frm)
             Dim lti As RalvibexVbLib.ctlLabeledTextInputArray = frm.ltiTimeFormats
             ' Row 5 first sets a known time, so that any change to the day by rows 0 to 2 would
             ' show.
             lti.Value(5) = "1924991405000"
             Dim sDays As String = frm.tbDay.Text
             For i As Integer = 0 To 2
               lti.Value(i) = "31.01.2001 12:00:00.000"
               Assert.Equal(sDays, frm.tbDay.Text)
             Next
             ' The three bad texts are not a number, a digit string too short for the digits
             ' format, and a number far out of range. Each must stay as typed without an
             ' exception.
             For Each sBad As String In {"abc", "2030123", "-999999999999999999"}
               For i As Integer = 3 To 6
                 lti.Value(i) = sBad
                 Assert.Equal(sBad, lti.Value(i))
               Next
             Next
           End Sub)
  End Sub

  <Fact>
  Public Sub PickingADaySetsThatDayKeepsTheTimeOfDayAndStopsTheClock()
    RunClock()
    OnForm(Sub(frm)
             Dim dt As Date = RowTime(frm)
             Dim dtDay As New Date(2031, 2, 14)
             ' A click on a day cannot be raised from code, so OnDateSelected is invoked directly.
             ' The override adds the time of day the calendar last showed to the picked day.
             RaiseOn(frm.RalvibexCalendar1, GetType(MonthCalendar), "OnDateSelected", New DateRangeEventArgs(dtDay, dtDay))
             Assert.Equal((dtDay + dt.TimeOfDay).ToString(DISPLAYFORMAT), frm.ltiTimeFormats.Value(0))
             Assert.Equal("14", frm.tbDay.Text)
             Assert.Equal(dt.ToString("HH"), frm.tbHrs.Text)
           End Sub)
    ' After a further tick the date is still the picked one, because picking a day stopped the
    ' clock.
    Threading.Thread.Sleep(1200)
    OnForm(Sub(frm) Assert.Equal(New Date(2031, 2, 14).ToString("dd.MM.yyyy"), frm.ltiTimeFormats.Value(0).Substring(0, 10)))
  End Sub

  <Fact>
  Public Sub LanguageButtonsTurnEveryTextIntoThatLanguage()
    OnForm(Sub(frm)
             Dim acb() As Button = frm.ctlLanguageSelector1.Controls.OfType(Of Button)().ToArray()
             ' LanguageCodes sorts the file codes, so de-DE comes before en-GB. This needs exactly
             ' these two language files in the folder.
             Assert.Equal({"de-DE", "en-GB"}, acb.Select(Function(cb) cb.Text))
             ' en-GB appears both first and last, so the switch is checked in both directions.
             For Each sLang As String In {"en-GB", "de-DE", "en-GB"}
               Dim bEnglish As Boolean = sLang = "en-GB"
               acb.First(Function(cb) cb.Text = sLang).PerformClick()
               Assert.Equal(If(bEnglish, "Hello and welcome!" & vbNewLine & "Please select time...",
                                         "Hallo und willkommen!" & vbNewLine & "Bitte Zeit wählen..."), frm.Label1.Text)
               Assert.Equal(If(bEnglish, "Local time:", "Ortszeit:"), frm.ltiTimeFormats.Label(0))
               Assert.Equal(If(bEnglish, "ms since 1970:", "ms seit 1970:"), frm.ltiTimeFormats.Label(5))
               Assert.Equal(If(bEnglish, "Different Time Formats", "Verschiedene Zeitformate"), frm.Label6.Text)
               Assert.Equal(If(bEnglish, " Contoso Labs   -   Calendar & Clock", " Contoso Labs   -   Kalender & Uhr"), frm.Text)
               Assert.Equal(If(bEnglish, "Clock", "Uhr"), frm.m_ttTexts.GetToolTip(frm.RalvibexClock1))
             Next
           End Sub)
  End Sub

  <Fact>
  Public Sub ALanguageThatLacksARowLeavesThatText()
    Dim sFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LanguageFiles", "xx-XX.txt")
    IO.File.WriteAllLines(sFile, {"3,Hi", "6,Clock only", "7,Here"})
    Try
      OnForm(Sub(frm)
               ' Loading de-DE first leaves a known text wherever xx-XX lacks a row. FillRows
               ' gives "" when any row in a pattern is missing, and ApplyLanguage then keeps the
               ' German Label6 text and the German tooltip.
               RalvibexVbLib.LoadLanguage("de-DE")
               RalvibexVbLib.LoadLanguage("xx-XX")
               Assert.Equal("Hi" & vbNewLine & "Please select time...", frm.Label1.Text)
               Assert.Equal("Here:", frm.ltiTimeFormats.Label(0))
               Assert.Equal("Digits UTC:", frm.ltiTimeFormats.Label(3))
               Assert.Equal("Verschiedene Zeitformate", frm.Label6.Text)
               Assert.Equal(" Contoso Labs   -   Clock only", frm.Text)
               Assert.Equal("Uhr", frm.m_ttTexts.GetToolTip(frm.RalvibexClock1))
             End Sub)
    Finally
      ' Restoring en-GB gives later tests, which share this one form, English texts again.
      IO.File.Delete(sFile)
      OnForm(Sub(frm) RalvibexVbLib.LoadLanguage("en-GB"))
    End Try
  End Sub

  <Fact>
  Public Sub SliderSetsTheRowsFontSizeAndTheWheelWithoutCtrlLeavesIt()
    OnForm(Sub(frm)
             frm.slFontSize.Value = 7
             ' Setting Value does not raise Scroll, so OnScroll is invoked directly.
             RaiseOn(frm.slFontSize, GetType(TrackBar), "OnScroll", EventArgs.Empty)
             Assert.Equal(22.0F, frm.ltiTimeFormats.Font.Size)
             ' A delta of 240 is two notches of 120. Because Ctrl is not held, the font size must
             ' not change.
             RaiseOn(frm, GetType(Control), "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 240))
             Assert.Equal(22.0F, frm.ltiTimeFormats.Font.Size)
           End Sub)
  End Sub

  <Fact>
  Public Sub RowDistanceMovesTheRowsApart()
    OnForm(Sub(frm)
             ' The Rows setter adds a label and then a box for each row, so the boxes come out of
             ' Controls in row order, and atb(6) is row 6.
             Dim atb() As TextBox = frm.ltiTimeFormats.Controls.OfType(Of TextBox)().ToArray()
             frm.nudRowDistance.Value = 10
             Dim iSpan As Integer = atb(6).Top - atb(0).Top
             frm.nudRowDistance.Value = -1
             ' ArrangeRows places row i at i * (height + distance), so rows 0 and 6 are 6 *
             ' (height + distance) apart. Changing the distance from 10 to -1 shortens that span
             ' by 6 * 11 = 66.
             Assert.Equal(iSpan - 66, atb(6).Top - atb(0).Top)
           End Sub)
  End Sub

  <Fact>
  Public Sub ResizingTheWindowScalesTheFieldsFont()
    OnForm(Sub(frm)
             Dim sz As Size = frm.Size
             ' The window grows by 600 by 300 and then returns to its old size. The fields' font
             ' must shrink back, and every listed control must share tbHrs's size.
             frm.Size = sz + New Size(600, 300)
             Dim sngLarge As Single = frm.tbHrs.Font.Size
             frm.Size = sz
             Assert.True(frm.tbHrs.Font.Size < sngLarge)
             For Each ctl As Control In {frm.tbMin, frm.tbSec, frm.tbYear, frm.tbMonth, frm.tbDay, frm.Label2, frm.Label5}
               Assert.Equal(frm.tbHrs.Font.Size, ctl.Font.Size)
             Next
           End Sub)
  End Sub

End Class
