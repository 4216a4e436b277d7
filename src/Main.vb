' A form that keeps a clock and calendar control pair, six date and time text boxes, and a
' seven-row list of time formats all showing the same moment. A time can arrive from clock or
' calendar events, from typing in the six boxes, or from typing in rows 3 to 6 of the list, and
' each path ends in UpdateTimeDisplay, mostly through SetTime. The flags m_bTimeSetByClock,
' m_bTextInput and m_abTextInput are shared by the change handlers, so a display rewrite is not
' taken back as new input. Main_Load must size m_abTextInput before the first display update and
' marks the app running only at its end.
Imports RalvibexVbLib
Imports RalvibexVbLib.RalvibexVbLib

Public Class Main

  ''' <summary>
  ''' True only inside NewTimeHandler, so change events caused by its display update are ignored.
  ''' </summary>
  Private m_bTimeSetByClock As Boolean = False
  ''' <summary>
  ''' True while typed box input is applied; stops UpdateTimeDisplay rewriting the six boxes and
  ''' blocks list input.
  ''' </summary>
  Private m_bTextInput As Boolean
  ''' <summary>
  ''' One flag per list row; a true entry keeps that row's typed text from being overwritten and
  ''' blocks box input.
  ''' </summary>
  Private m_abTextInput() As Boolean
  ''' <summary>
  ''' Indexed by the slider value, so the slider range must stay within 0 to 9.
  ''' </summary>
  Private ReadOnly m_asnglFontSizeSteps() As Single = {6, 7, 8, 10, 12, 14, 18, 22, 28, 36}

  Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    HoldInstance = False

    RalvibexClock1.Tie(RalvibexCalendar1)

    AddHandler RalvibexClock1.evNewTime, AddressOf NewTimeHandler
    AddHandler RalvibexCalendar1.evNewDate, AddressOf NewTimeHandler
    AddHandler evLanguage, AddressOf LanguageHandler
    AddHandler RalvibexVbLib.evTerminate, AddressOf TerminateHandler

    ' Initializations
    Call RalvibexVb_Init("", "0", "en-GB", False, ",", Nothing)
    Call RalvibexVb_SetBasePathes("LanguageFiles", "", "")

    ' Must run before UpdateTimeDisplay below, which reads entries 0 to 6, so the list needs at
    ' least seven rows.
    ReDim m_abTextInput(ltiTimeFormats.Rows - 1)

    ltiTimeFormats.Font = New Font(FontFamily.GenericMonospace, 8, FontStyle.Regular)

    UpdateTimeDisplay(Now)

    ' Change handlers test the running status, so events raised during the setup above are
    ' skipped.
    Call RalvibexVb_AppIsRunning()

  End Sub

  Private Sub Main_MouseWheel(sender As Object, e As MouseEventArgs) _
          Handles Me.MouseWheel

    RalvibexVb_AnnounceMouseWheel(sender, e)

  End Sub

  Private Sub NewTimeHandler(dt As Date)

    m_bTimeSetByClock = True
    UpdateTimeDisplay(dt)
    m_bTimeSetByClock = False

  End Sub

  Private Sub UpdateTimeDisplay(ByVal dt As Date)

    Dim sTime As String

    If Not m_bTextInput Then
      sTime = DAT_DateTimeToDisplayFormat(dt)
      ' Fixed offsets: day at 0, month at 3, a four-digit year at 6, hours at 11, minutes at 14
      ' and seconds at 17; any other length blanks all six boxes.
      If Len(sTime) = 23 Then
        tbHrs.Text = sTime.Substring(11, 2)
        tbMin.Text = sTime.Substring(14, 2)
        tbSec.Text = sTime.Substring(17, 2)
        tbYear.Text = sTime.Substring(6, 4)
        tbMonth.Text = sTime.Substring(3, 2)
        tbDay.Text = sTime.Substring(0, 2)
      Else
        tbHrs.Text = ""
        tbMin.Text = ""
        tbSec.Text = ""
        tbYear.Text = ""
        tbMonth.Text = ""
        tbDay.Text = ""
      End If
    End If

    ' Row 1 is formatted from a Date rebuilt from the 100 ns count of dt with Local kind, not from
    ' dt itself.
    Dim dtUtc As New Date(DAT_DateTimeToI64(dt), DateTimeKind.Local)

    If Not m_abTextInput(0) Then ltiTimeFormats.Value(0) = DAT_DateTimeToDisplayFormat(dt)
    If Not m_abTextInput(1) Then ltiTimeFormats.Value(1) = DAT_DateTimeToDisplayFormat(dtUtc)
    If Not m_abTextInput(2) Then ltiTimeFormats.Value(2) = DAT_DateTimeToIso8601(dt, 3)
    If Not m_abTextInput(3) Then ltiTimeFormats.Value(3) = DAT_DateTimeToCanonicFormat(dt)
    If Not m_abTextInput(4) Then ltiTimeFormats.Value(4) = CStr(DAT_DateTimeToI64(dt))
    If Not m_abTextInput(5) Then ltiTimeFormats.Value(5) = CStr(DAT_i64ToMs1970(DAT_DateTimeToI64(dt)))
    If Not m_abTextInput(6) Then ltiTimeFormats.Value(6) = CStr(DAT_i64ToMs1900(DAT_DateTimeToI64(dt)))

  End Sub

  Private Sub LanguageHandler()

    Label1.Font = New Font(Label1.Font.FontFamily, 10)

    Label1.Text = MultiLang_Row(3, "Hello and welcome!") & vbNewLine &
                    MultiLang_Row(4, "Please select time...")

    ltiTimeFormats.Label(0) = MultiLang_Row(7, "Local time") & ":"
    ltiTimeFormats.Label(1) = "UTC:"
    ltiTimeFormats.Label(2) = "ISO 8601:"
    ltiTimeFormats.Label(3) = MultiLang_Row(8, "Digits") & " UTC:"
    ltiTimeFormats.Label(4) = "100ns " & MultiLang_Row(9, "since") & " 1:"
    ltiTimeFormats.Label(5) = "ms " & MultiLang_Row(9, "since") & " 1970:"
    ltiTimeFormats.Label(6) = "ms " & MultiLang_Row(9, "since") & " 1900:"

  End Sub

  ''' <summary>
  ''' End stops the process at once, without the form's closing events.
  ''' </summary>
  Private Sub TerminateHandler(ByVal sCause As String)
    End
  End Sub

  Private Sub Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    ' Example: a table 60 high and 200 wide gives Min(40, 21.5) - 1 = 20.5, which CInt rounds to
    ' 20; the floor of 1 keeps the size positive.
    Dim fs As Integer = CInt(Math.Max(1, Math.Min(TableLayoutDate.Height / 1.5,
                                                  TableLayoutDate.Width / 9.3) - 1))

    tbHrs.Font = New Font(tbHrs.Font.FontFamily, fs)
    tbMin.Font = New Font(tbMin.Font.FontFamily, fs)
    tbSec.Font = New Font(tbSec.Font.FontFamily, fs)
    tbYear.Font = New Font(tbYear.Font.FontFamily, fs)
    tbMonth.Font = New Font(tbMonth.Font.FontFamily, fs)
    tbDay.Font = New Font(tbDay.Font.FontFamily, fs)
    Label2.Font = New Font(Label2.Font.FontFamily, fs)
    Label3.Font = New Font(Label3.Font.FontFamily, fs)
    Label4.Font = New Font(Label4.Font.FontFamily, fs)
    Label5.Font = New Font(Label5.Font.FontFamily, fs)

  End Sub

  Private Sub ctlLanguageSelector1_evMouseUp() Handles ctlLanguageSelector1.evMouseUp

    Try
      ' Any failure to focus the clock is ignored.
      RalvibexClock1.Focus()
    Catch ex As Exception

    End Try

  End Sub

  Private Sub cbStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStartStop.Click

    ' The caption is the only running state; stopping freezes the clock at Now, and SetTime sets
    ' the caption back to Start.
    If cbStartStop.Text = "Start" Then
      RalvibexClock1.StartDisplayingOfCurrentTime()
      cbStartStop.Text = "Stop"
    Else
      SetTime(Now)
      cbStartStop.Text = "Start"
    End If

  End Sub

  Private Sub tbTextChanged(sender As Object, e As EventArgs) Handles tbHrs.TextChanged,
                                                                      tbMin.TextChanged,
                                                                      tbSec.TextChanged,
                                                                      tbYear.TextChanged,
                                                                      tbMonth.TextChanged,
                                                                      tbDay.TextChanged

    ' Text changes raised before RalvibexVb_AppIsRunning in Main_Load are ignored.
    If RalvibexVb_AppStatus <> APPSTATUS.APPSTATUS_RUNNING Then Exit Sub
    If m_bTimeSetByClock Then Exit Sub

    ' A row being parsed means this change came from that row's display update.
    For Each bTextInput As Boolean In m_abTextInput
      If bTextInput Then Exit Sub
    Next

    Dim tb As TextBox

    m_bTextInput = True

    tb = CType(sender, TextBox)

    Try
      ' All six boxes are parsed on each change; a non-number or impossible date throws, turning
      ' the edited box red and leaving the time unchanged.
      Dim dt As New Date(CInt(tbYear.Text), CInt(tbMonth.Text), CInt(tbDay.Text), CInt(tbHrs.Text),
                         CInt(tbMin.Text), CInt(tbSec.Text))
      SetTime(dt)
      tb.BackColor = SystemColors.Window
    Catch ex As Exception
      tb.BackColor = Color.Red
    End Try

    m_bTextInput = False

  End Sub

  Private Sub ltiTimeFormats_evTextChanged(iIdx As Integer, ByRef sText As String) _
          Handles ltiTimeFormats.evTextChanged

    If RalvibexVb_AppStatus <> APPSTATUS.APPSTATUS_RUNNING Then Exit Sub
    If m_bTimeSetByClock Then Exit Sub

    If m_bTextInput Then Exit Sub

    ' Rows 0 to 2 only set and clear this flag; no parse follows for them.
    m_abTextInput(iIdx) = True

    Select Case iIdx

      Case 3
        SetTime(DAT_CanonicFormatToDateTime(ltiTimeFormats.Value(iIdx)))

      Case 4
        SetTime(DAT_i64ToDateTime(RalvibexVb_String2Int64(ltiTimeFormats.Value(iIdx))))

      Case 5
        SetTime(DAT_i64ToDateTime(DAT_Ms1970ToI64(RalvibexVb_String2Int64(ltiTimeFormats.Value(iIdx)))))

      Case 6
        SetTime(DAT_i64ToDateTime(DAT_Ms1900ToI64(RalvibexVb_String2Int64(ltiTimeFormats.Value(iIdx)))))

    End Select

    m_abTextInput(iIdx) = False

  End Sub

  ''' <summary>
  ''' The clock is set first, then the caption, then every display not flagged as being edited.
  ''' </summary>
  Private Sub SetTime(ByVal dt As Date)
    RalvibexClock1.SetTime(dt)
    cbStartStop.Text = "Start"
    UpdateTimeDisplay(dt)
  End Sub

  Private Sub nudRowDistance_ValueChanged(sender As Object, e As EventArgs) _
          Handles nudRowDistance.ValueChanged
    ltiTimeFormats.RowDistance = CInt(nudRowDistance.Value)
  End Sub

  Private Sub slFontSize_Scroll(sender As Object, e As EventArgs) _
          Handles slFontSize.Scroll

    If RalvibexVb_AppStatus <> APPSTATUS.APPSTATUS_RUNNING Then Exit Sub

    Dim fsNew As Single

    fsNew = m_asnglFontSizeSteps(slFontSize.Value)

    ' Assigns only on a real change; Main_evNewFontSize applies the stored size to the list.
    If Not (fsNew = RalvibexVb_FontSize) Then RalvibexVb_FontSize = fsNew

  End Sub

  Private Sub Main_evNewFontSize() _
          Handles MyBase.evNewFontSize
    ltiTimeFormats.Font = New Font(ltiTimeFormats.Font.FontFamily, RalvibexVb_FontSize, FontStyle.Regular)
  End Sub

End Class
