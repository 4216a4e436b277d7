' Stand-in for the RalvibexVbLib library, which can't be had: the module's members that ValvaFen
' calls, written from their callers in src/ (see the README).

Public Module RalvibexVbLib

  Public Enum APPSTATUS
    APPSTATUS_STARTING
    APPSTATUS_RUNNING
  End Enum

  ''' <summary>When False, closing a RalvibexVbForm raises evTerminate.</summary>
  Public HoldInstance As Boolean = True
  Public RalvibexVb_AppStatus As APPSTATUS = APPSTATUS.APPSTATUS_STARTING

  Public Event evTerminate(sCause As String)
  Public Event evLanguage()

  Private m_sLanguage As String
  Private m_sSeparator As String
  Private m_sLanguagePath As String
  Private ReadOnly m_dicRows As New Dictionary(Of Integer, String)
  Private m_sngFontSize As Single = 8
  Private ReadOnly m_dt1970 As New Date(1970, 1, 1)
  Private ReadOnly m_dt1900 As New Date(1900, 1, 1)

  Public Sub RalvibexVb_Init(sIgnored1 As String, sIgnored2 As String, sLanguage As String,
                             bIgnored As Boolean, sSeparator As String, oIgnored As Object)
    m_sLanguage = sLanguage
    m_sSeparator = sSeparator
  End Sub

  ''' <summary>Sets the language files' folder, relative to the program's, and loads the start
  ''' language from it.</summary>
  Public Sub RalvibexVb_SetBasePathes(sLanguagePath As String, sIgnored1 As String, sIgnored2 As String)
    m_sLanguagePath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sLanguagePath)
    LoadLanguage(m_sLanguage)
  End Sub

  Public Sub RalvibexVb_AppIsRunning()
    RalvibexVb_AppStatus = APPSTATUS.APPSTATUS_RUNNING
  End Sub

  Public Function MultiLang_Row(iRow As Integer, sDefault As String) As String
    Dim sText As String = Nothing
    If m_dicRows.TryGetValue(iRow, sText) Then Return sText
    Return sDefault
  End Function

  ''' <summary>The codes of the language files, sorted.</summary>
  Friend Function LanguageCodes() As String()
    If Not Directory.Exists(m_sLanguagePath) Then Return {}
    Dim asCodes() As String = Directory.GetFiles(m_sLanguagePath, "*.txt")
    For i As Integer = 0 To asCodes.Length - 1
      asCodes(i) = Path.GetFileNameWithoutExtension(asCodes(i))
    Next
    Array.Sort(asCodes)
    Return asCodes
  End Function

  ''' <summary>Reads the rows "number, separator, text" of a language file, puts them into the Tag
  ''' texts of every open RalvibexVbForm and raises evLanguage.</summary>
  Friend Sub LoadLanguage(sLanguage As String)
    Dim sFile As String = Path.Combine(m_sLanguagePath, sLanguage & ".txt")
    If Not File.Exists(sFile) Then Exit Sub
    m_dicRows.Clear()
    For Each sLine As String In File.ReadAllLines(sFile)
      Dim iSep As Integer = sLine.IndexOf(m_sSeparator)
      Dim iRow As Integer
      If iSep > 0 AndAlso Integer.TryParse(sLine.Substring(0, iSep), iRow) Then
        m_dicRows(iRow) = sLine.Substring(iSep + m_sSeparator.Length)
      End If
    Next
    For Each frm As RalvibexVbForm In RalvibexVbForm.m_lstOpenForms
      frm.ApplyLanguage(frm)
    Next
    RaiseEvent evLanguage()
  End Sub

  ''' <summary>The pattern with each "#n#" replaced by row n; "" where the language lacks one.</summary>
  Friend Function FillRows(sPattern As String) As String
    Dim bMissing As Boolean = False
    Dim sText As String = Regex.Replace(sPattern, "#(\d+)#",
                                        Function(m As Match)
                                          Dim sRow As String = MultiLang_Row(CInt(m.Groups(1).Value), Nothing)
                                          If sRow Is Nothing Then bMissing = True
                                          Return sRow
                                        End Function)
    Return If(bMissing, "", sText)
  End Function

  Friend Sub Terminate(sCause As String)
    RaiseEvent evTerminate(sCause)
  End Sub

  ''' <summary>A new value raises evNewFontSize on every open RalvibexVbForm.</summary>
  Public Property RalvibexVb_FontSize As Single
    Get
      Return m_sngFontSize
    End Get
    Set(value As Single)
      If value = m_sngFontSize Then Exit Property
      m_sngFontSize = value
      For Each frm As RalvibexVbForm In RalvibexVbForm.m_lstOpenForms
        frm.RaiseNewFontSize()
      Next
    End Set
  End Property

  ''' <summary>With Ctrl held, each notch of the wheel steps the font size by one point.</summary>
  Public Sub RalvibexVb_AnnounceMouseWheel(sender As Object, e As MouseEventArgs)
    If (Control.ModifierKeys And Keys.Control) <> Keys.Control Then Exit Sub
    RalvibexVb_FontSize = Math.Max(1, RalvibexVb_FontSize + e.Delta \ SystemInformation.MouseWheelScrollDelta)
  End Sub

  ''' <summary>The number in s; 0 where s is no number.</summary>
  Public Function RalvibexVb_String2Int64(s As String) As Long
    Dim i64 As Long
    Long.TryParse(s, i64)
    Return i64
  End Function

  Public Function DAT_DateTimeToDisplayFormat(dt As Date) As String
    Return dt.ToString("dd.MM.yyyy HH:mm:ss.fff", CultureInfo.InvariantCulture)
  End Function

  ''' <summary>100 ns ticks since 0001-01-01 UTC; a date of no kind counts as local time.</summary>
  Public Function DAT_DateTimeToI64(dt As Date) As Long
    Return dt.ToUniversalTime().Ticks
  End Function

  ''' <summary>Local time of 100 ns ticks since 0001-01-01 UTC; Nothing where out of range.</summary>
  Public Function DAT_i64ToDateTime(i64 As Long) As Date
    If i64 < Date.MinValue.Ticks OrElse i64 > Date.MaxValue.Ticks Then Return Nothing
    Return New Date(i64, DateTimeKind.Utc).ToLocalTime()
  End Function

  Public Function DAT_DateTimeToIso8601(dt As Date, iDecimals As Integer) As String
    Dim sFraction As String = If(iDecimals > 0, "." & New String("f"c, iDecimals), "")
    Return dt.ToString("yyyy-MM-ddTHH:mm:ss" & sFraction & "zzz", CultureInfo.InvariantCulture)
  End Function

  ''' <summary>UTC as the digits yyyyMMddHHmmssfff.</summary>
  Public Function DAT_DateTimeToCanonicFormat(dt As Date) As String
    Return dt.ToUniversalTime().ToString("yyyyMMddHHmmssfff", CultureInfo.InvariantCulture)
  End Function

  ''' <summary>Local time of the UTC digits yyyyMMddHHmmssfff; Nothing where s is no such date.</summary>
  Public Function DAT_CanonicFormatToDateTime(s As String) As Date
    Dim dt As Date
    If Date.TryParseExact(s, "yyyyMMddHHmmssfff", CultureInfo.InvariantCulture,
                          DateTimeStyles.AssumeUniversal, dt) Then Return dt
    Return Nothing
  End Function

  Public Function DAT_i64ToMs1970(i64 As Long) As Long
    Return (i64 - m_dt1970.Ticks) \ TimeSpan.TicksPerMillisecond
  End Function

  Public Function DAT_Ms1970ToI64(ms As Long) As Long
    Return MsToI64(ms, m_dt1970)
  End Function

  Public Function DAT_i64ToMs1900(i64 As Long) As Long
    Return (i64 - m_dt1900.Ticks) \ TimeSpan.TicksPerMillisecond
  End Function

  Public Function DAT_Ms1900ToI64(ms As Long) As Long
    Return MsToI64(ms, m_dt1900)
  End Function

  ''' <summary>Ticks of ms milliseconds after dtEpoch (UTC); 0 where that overflows.</summary>
  Private Function MsToI64(ms As Long, dtEpoch As Date) As Long
    Try
      Return dtEpoch.Ticks + ms * TimeSpan.TicksPerMillisecond
    Catch ex As OverflowException
      Return 0
    End Try
  End Function

End Module
