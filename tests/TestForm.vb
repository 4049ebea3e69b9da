<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opens the real Form1 with default settings and drives it as a user does.
Friend Module TestForm

    Friend Function Open() As Form1
        ResetSettings()
        Return Shown()
    End Function

    ' Mono's ApplicationSettingsBase.Reset keeps the saved values, so each is set back by hand.
    Friend Sub ResetSettings()
        For Each setting As System.Configuration.SettingsProperty In My.Settings.Properties
            My.Settings(setting.Name) = Convert.ChangeType(setting.DefaultValue, setting.PropertyType)
        Next
        My.Settings.Save()
    End Sub

    ' A new Form1 on the settings as they stand, shown so that Load runs.
    Friend Function Shown() As Form1
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    ' Raises a control's event the way Windows Forms does, through its protected On... method.
    Friend Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {args})
    End Sub

    Friend Sub PressEnter(ByVal box As TextBox)
        Raise(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ' Runs action and closes every message box it shows, returning their texts.
    Friend Function Messages(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)()
        Dim closer As New Timer() With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If box.GetType().Name = "MessageBoxForm" Then
                                            texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                            box.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            closer.Dispose()
        End Try
        Return texts
    End Function

    ' Picks a mode, types the dates, duration and cost, clicks Weekends and ticks the include boxes.
    Friend Sub Fill(ByVal f As Form1, ByVal mode As RadioButton, ByVal start As String, ByVal finish As String, ByVal duration As String, ByVal cost As String, ByVal ParamArray include() As CheckBox)
        mode.PerformClick()
        f.txtdate1.Text = start
        f.txtdate2.Text = finish
        f.TextBox1.Text = duration
        f.TextBox2.Text = cost
        f.Button1.PerformClick()
        For Each box As CheckBox In include
            box.Checked = True
        Next
    End Sub

End Module
