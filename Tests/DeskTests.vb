''' <summary>
''' Tests for the ThumbDesk desktop on a stick laid out by the installer. Each test body goes
''' through Run, which disposes every open form when it ends. A second Run on the same stick
''' therefore gets new form instances, and those can only know what was written to the stick.
''' Started programs are expected to get taskbar items that appear through the message loop, which
''' is why Pump waits for them rather than checking at once.
''' </summary>
Public Class DeskTests
    <Fact>
    Sub SettingsRoundTripThroughTheFile()
        ' Declared outside both bodies so the second Run starts ThumbDesk on the same folder the
        ' first one wrote its settings to.
        Dim stick As String = Nothing
        Run(Sub()
                stick = InstallStick()
                StartDesk(stick)
                ' A freshly installed stick has no applications listed.
                Assert.Equal("", Desk.Forms.First.applications)
                ' Each application entry is name#executable#icon; here the executable serves as
                ' its own icon.
                Desk.Forms.First.SetApplications("VLC#Apps\VLC.exe#Apps\VLC.exe")
                Desk.Forms.First.SetFilemanagerdefaultapps("mp3#Apps\VLC.exe")
                Desk.Forms.First.SetScanned("Apps\VLC.exe")
            End Sub)
        ' The forms from the first body are disposed by now, so these values must have been read
        ' back from the stick's settings.
        Run(Sub()
                StartDesk(stick)
                Assert.Equal("VLC#Apps\VLC.exe#Apps\VLC.exe", Desk.Forms.First.applications)
                Assert.Equal("mp3#Apps\VLC.exe", Desk.Forms.First.filemanagerdefaultapps)
                Assert.Equal("Apps\VLC.exe", Desk.Forms.First.scanned)
            End Sub)
    End Sub

    <Fact>
    Sub TaskbarSettlesOnTheAppBarStripAtTheBottom()
        Run(Sub()
                StartDesk(InstallStick())
                ' The taskbar strip is expected to be 40 px tall at the bottom of the primary
                ' screen; on a 1080-pixel-high screen MyTaskBar.Top is 1040.
                Assert.Equal(Screen.PrimaryScreen.Bounds.Height - 40, MyTaskBar.Top)
                Assert.Equal(MyTaskBar.Top, Desk.Forms.Taskbar.Top)
                ' Assert.Same requires the very same Image object, not an equal copy.
                Assert.Same(Desk.Forms.First.Startimg, Desk.Forms.Taskbar.StartButton.Image)
            End Sub)
    End Sub

    <Fact>
    Sub StartedProgramGetsAnItemUntilForceQuit()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' Started before ThumbDesk, so the program already runs when the taskbar first
                ' looks. The argument 60 keeps the copied sleep alive long enough for the test.
                Dim program As Process = Process.Start(AddProgram(stick, "Sleeper", "/bin/sleep"), "60")
                StartDesk(stick)
                Dim items = Desk.Forms.Taskbar.ItemsPanel.Controls
                Assert.True(Pump(Function() items.Count = 1))
                Dim item As ThumbDesk.TaskBarItem = items(0)
                Assert.Equal(program.Id, item.window.Process.Id)
                Assert.StartsWith("Sleeper", item.LabelName.Text)
                ' Force Quit must both end the process and remove its item.
                item.ForceQuitToolStripMenuItem.PerformClick()
                Assert.True(Pump(Function() items.Count = 0))
                Assert.True(program.HasExited)
            End Sub)
    End Sub

    <Fact>
    Sub ClickOnAProgramsItemGivesItsWindowTheFocus()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' A program with an X window that writes the file it is given when the window gets
                ' the focus, not counting the focus that follows the pointer.
                Dim source As String = Path.GetTempPath & "window.c"
                ' The C source is compiled into Apps/Window.exe on the stick. Opening its argument
                ' with "w" creates the marker file each time focus arrives.
                File.WriteAllText(source, "#include <X11/Xlib.h>
#include <stdio.h>
int main(int argc, char **argv) {
    Display *display = XOpenDisplay(NULL);
    Window window = XCreateSimpleWindow(display, DefaultRootWindow(display), 0, 0, 100, 100, 0, 0, 0);
    XSelectInput(display, window, FocusChangeMask);
    XMapWindow(display, window);
    for (XEvent event;;) {
        XNextEvent(display, &event);
        if (event.type == FocusIn && event.xfocus.detail != NotifyPointer)
            fclose(fopen(argv[1], ""w""));
    }
}")
                ' WaitForExit makes sure the binary exists before it is started. The build needs
                ' gcc and the X11 headers.
                Process.Start("gcc", "-o " & stick & "Apps/Window.exe " & source & " -lX11").WaitForExit()
                Dim program As Process = Process.Start(stick & "Apps/Window.exe", stick & "focused")
                StartDesk(stick)
                Dim items = Desk.Forms.Taskbar.ItemsPanel.Controls
                Assert.True(Pump(Function() items.Count = 1))
                Dim label As Label = CType(items(0), ThumbDesk.TaskBarItem).LabelName
                ' OnClick is protected, so reflection raises the label's Click without any pointer
                ' movement, which is why focus from the pointer is excluded above.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(label, {EventArgs.Empty})
                ' The result is kept so the window's process is killed before the assertion,
                ' whether it passes or fails.
                Dim focused As Boolean = Pump(Function() File.Exists(stick & "focused"))
                program.Kill()
                Assert.True(focused)
            End Sub)
    End Sub
End Class
