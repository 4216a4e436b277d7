<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program's form Main on a thread of its own, as its Sub Main does, and hands the
''' tests onto that thread. The form is never closed: its close ends the process.</summary>
Friend Module Program

  Private ReadOnly m_frm As Main = StartMain()

  Private Function StartMain() As Main
    Dim frm As Main = Nothing
    Dim evShown As New Threading.ManualResetEvent(False)
    Dim th As New Threading.Thread(Sub()
                                     frm = New Main()
                                     AddHandler frm.Shown, Sub() evShown.Set()
                                     Application.Run(frm)
                                   End Sub) With {.IsBackground = True}
    th.SetApartmentState(Threading.ApartmentState.STA)
    th.Start()
    evShown.WaitOne()
    Return frm
  End Function

  ''' <summary>Runs a on the form's thread, as the form's own events do.</summary>
  Friend Sub OnForm(a As Action(Of Main))
    m_frm.Invoke(a, m_frm)
  End Sub

End Module
