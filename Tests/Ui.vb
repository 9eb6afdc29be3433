Imports System.Threading

''' <summary>
''' Runs the tests one after another on one UI thread, each with new default instances of the
''' forms, and drives the message loop as the program's own would.
''' </summary>
Module Ui
    Private ReadOnly jobs As New Concurrent.BlockingCollection(Of Action)
    Private uiThread As Thread

    Sub Run(ByVal body As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      For Each job As Action In jobs.GetConsumingEnumerable()
                                          job()
                                      Next
                                  End Sub)
            uiThread.IsBackground = True
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim finished As New ManualResetEventSlim
        Dim handler As ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        jobs.Add(Sub()
                     AddHandler Application.ThreadException, handler
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     Finally
                         RemoveHandler Application.ThreadException, handler
                         ' Disposed forms give way to new default instances in the next test.
                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                             f.Dispose()
                         Next
                         finished.Set()
                     End Try
                 End Sub)
        finished.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString)
    End Sub

    ''' <summary>Runs the message loop until done holds, for ten seconds at most.</summary>
    Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return done()
    End Function

    ''' <summary>A folder (by default a new one) laid out as a stick by the installer's own install step.</summary>
    Function InstallStick(Optional ByVal stick As String = Nothing) As String
        If stick Is Nothing Then stick = Path.GetTempPath & "stick" & Guid.NewGuid.ToString("N") & "/"
        Directory.CreateDirectory(stick)
        Installer.Forms.ProgressInstall.InstallLocation = stick
        Installer.Forms.ProgressInstall.Show()
        Assert.True(Pump(Function() Not Installer.Forms.ProgressInstall.Visible))
        Return stick
    End Function

    ''' <summary>Starts ThumbDesk on the stick through its start form, and waits out the fade-in.</summary>
    Sub StartDesk(ByVal stick As String)
        Desk.Forms.First.USBDrivePath = stick
        Desk.Forms.First.Show()
        Assert.True(Pump(Function() Desk.Forms.Taskbar.Opacity >= 0.8))
    End Sub

    ''' <summary>Puts a native program on the stick as Apps\name.exe.</summary>
    Function AddProgram(ByVal stick As String, ByVal name As String, ByVal original As String) As String
        Process.Start("cp", original & " " & stick & "Apps/" & name & ".exe").WaitForExit()
        Return stick & "Apps/" & name & ".exe"
    End Function

    ''' <summary>Writes an executable shell script.</summary>
    Sub WriteScript(ByVal file As String, ByVal commands As String)
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & commands & vbLf)
        Process.Start("chmod", "+x " & file).WaitForExit()
    End Sub

    ''' <summary>Presses, in each box that opens, the first of these buttons it holds, as a user answers it; the timer ticks while a box is open.</summary>
    Function Answer(ByVal ParamArray buttons As String()) As Windows.Forms.Timer
        Dim presser As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler presser.Tick, Sub()
                                     For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray
                                         box.Controls.OfType(Of Button).FirstOrDefault(Function(b) buttons.Contains(b.Text))?.PerformClick()
                                     Next
                                 End Sub
        presser.Start()
        Return presser
    End Function

    ''' <summary>Raises ItemActivate on a list item, as a double click does.</summary>
    Sub Activate(ByVal item As ListViewItem)
        item.Selected = True
        GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(item.ListView, {EventArgs.Empty})
    End Sub
End Module
