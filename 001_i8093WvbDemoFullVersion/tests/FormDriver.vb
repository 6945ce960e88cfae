' Drives a form as its user does: shows it, calls its private handlers, reads its controls, and
' feeds the module stand-in of stubs/ through the file named by PAC_I8093W_SIGNALS.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module FormDriver
    Private ReadOnly signals As String = StartSignals()

    Private Function StartSignals() As String
        Dim path As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("PAC_I8093W_SIGNALS", path)
        Return path
    End Function

    ''' <summary>Appends samples "ms A B Z" of one slot and channel.</summary>
    Public Sub AddSamples(ByVal slot As Integer, ByVal channel As Integer, ByVal ParamArray samples As String())
        For Each sample As String In samples
            IO.File.AppendAllText(signals, slot & " " & channel & " " & sample & vbLf)
        Next
    End Sub

    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Calls a private handler and gives the caption of the message box it showed, closing the
    ''' box; Nothing if none.
    ''' </summary>
    Public Function Click(ByVal form As Form, ByVal handler As String) As String
        Dim caption As String = Nothing
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                           caption = box.Text
                                           box.Close()
                                       Next
                                   End Sub
            timer.Start()
            form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, New Object() {form, EventArgs.Empty})
        End Using
        Return caption
    End Function
End Module
