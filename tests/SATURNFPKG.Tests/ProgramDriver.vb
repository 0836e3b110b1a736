Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs Form2 as the program does, from a folder laid out as the program's output folder, and
''' answers each modal window it opens as a person would: the welcome dialog as WelcomeDontShowAgain
''' says, file and folder dialogs with OK (their FileName or SelectedPath set beforehand), message
''' boxes with their first button. What the windows said is kept in Welcome and Messages.
''' </summary>
Friend Class ProgramDriver
    Implements IDisposable

    Public ReadOnly Form As SATURN_FPKG.Form2
    Public ReadOnly Messages As New List(Of String)
    Public Welcome As String
    Public WelcomeDontShowAgain As Boolean
    Public ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "saturn-fpkg-test-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Pages and folders that the program opens go to a stand-in xdg-open, which notes them here.
    ''' </summary>
    Public Shared ReadOnly Opened As String = Path.Combine(Path.GetTempPath(), "saturn-fpkg-test-desktop", "opened.txt")

    Shared Sub New()
        Dim desktop As String = Directory.CreateDirectory(Path.GetDirectoryName(Opened)).FullName
        IO.File.WriteAllText(Path.Combine(desktop, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & Opened & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(desktop, "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", desktop & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ReadOnly answered As New HashSet(Of Form)
    ReadOnly shown As New Dictionary(Of Form, Date)
    ReadOnly answerer As New Timer With {.Interval = 50}
    ReadOnly hostSevenZip As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "7za.exe")
    ReadOnly laidSevenZip As Boolean

    ''' <summary>
    ''' The stored settings are those of a first start, but for the welcome dialog unless asked.
    ''' </summary>
    Public Shared Sub ResetSettings(Optional firstRun As Boolean = False)
        SATURN_FPKG.My.Settings.Reset()
        SATURN_FPKG.My.Settings.FirstRun = firstRun
        SATURN_FPKG.My.Settings.Save()
    End Sub

    Public Sub New(Optional dontShowWelcomeAgain As Boolean = False)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Directory.CreateDirectory(Work)
        IO.File.Delete(Opened)
        ' Under dotnet test the executable is the test host, so 7za.exe is laid beside it for the
        ' test, as the build lays it beside the program.
        If Not File.Exists(hostSevenZip) Then
            File.Copy("7za.exe", hostSevenZip)
            laidSevenZip = True
        End If
        WelcomeDontShowAgain = dontShowWelcomeAgain
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
        Form = New SATURN_FPKG.Form2()
        Form.Show()
    End Sub

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandchild In AllControls(child)
                Yield grandchild
            Next
        Next
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each window In Application.OpenForms.Cast(Of Form)().ToList()
            If TypeOf window Is SATURN_FPKG.Form2 OrElse Not window.Visible Then Continue For
            Dim welcomeWindow = TryCast(window, SATURN_FPKG.FirstRun)
            If welcomeWindow IsNot Nothing Then
                Welcome = welcomeWindow.Text & vbLf & welcomeWindow.WhatsNewLabel.Text
                welcomeWindow.DontShowAgainCheck.Checked = WelcomeDontShowAgain
                welcomeWindow.OKBtn.PerformClick()
            ElseIf window.GetType().Name = "MessageBoxForm" Then
                ' Each message is a window of its own, which may still stand at the next tick.
                If Not answered.Add(window) Then Continue For
                Messages.Add(window.Text & "|" & CStr(window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window)))
                AllControls(window).OfType(Of Button)().First().PerformClick()
            Else
                ' A file dialog first lists the folder, with thumbnails made on a thread of their own
                ' that Mono's dialog waits for on OK; so OK waits until the dialog has stood a while.
                If Not shown.ContainsKey(window) Then shown(window) = Date.Now
                If Date.Now < shown(window).AddSeconds(1) Then Continue For
                shown.Remove(window)
                AllControls(window).OfType(Of Button)().First(Function(button) button.Text = "Open" OrElse button.Text = "OK").PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pumps the program's messages until the condition holds.
    ''' </summary>
    Public Sub WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Throw New TimeoutException("The program did not get there in time. Messages: " & String.Join(" / ", Messages))
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Public Sub RightClick(box As Control)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
    End Sub

    ''' <summary>
    ''' A click on a picture, which has no PerformClick.
    ''' </summary>
    Public Sub Click(picture As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(picture, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Opens the button's tab, as a button on a hidden tab takes no click, and chooses the file.
    ''' </summary>
    Public Sub Choose(dialog As FileDialog, file As String, button As Button)
        Dim page As Control = button.Parent
        Do Until page Is Nothing OrElse TypeOf page Is TabPage
            page = page.Parent
        Loop
        If page IsNot Nothing Then Form.TabControl1.SelectedTab = DirectCast(page, TabPage)
        dialog.FileName = file
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' A raw first track whose header fields are the given product text (at &amp;H30) and area
    ''' letter (at &amp;H50), with its cue beside it; returns the cue's path.
    ''' </summary>
    Public Function MakeDisc(binName As String, Optional product As String = "GS-9999   V1.000", Optional area As String = "U", Optional validHeader As Boolean = True) As String
        Dim track(2351) As Byte
        If validHeader Then Array.Copy(New Byte() {0, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, &HFF, 0, 0, 2, 0, 1}, track, 16)
        Text.Encoding.ASCII.GetBytes("SEGA SEGASATURN ").CopyTo(track, &H10)
        Text.Encoding.ASCII.GetBytes(product).CopyTo(track, &H30)
        Text.Encoding.ASCII.GetBytes(area).CopyTo(track, &H50)
        IO.File.WriteAllBytes(Path.Combine(Work, binName), track)
        Dim cue As String = Path.Combine(Work, Path.GetFileNameWithoutExtension(binName) & ".cue")
        IO.File.WriteAllText(cue, "FILE """ & binName & """ BINARY" & vbCrLf & "  TRACK 01 MODE1/2352" & vbCrLf & "    INDEX 01 00:00:00" & vbCrLf)
        Return cue
    End Function

    Public Function MakePicture(name As String, width As Integer, height As Integer) As String
        Dim picture As String = Path.Combine(Work, name)
        Using bitmap As New Drawing.Bitmap(width, height), stream As New FileStream(picture, FileMode.Create)
            bitmap.SetPixel(0, 0, Drawing.Color.Red)
            bitmap.Save(stream, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return picture
    End Function

    ''' <summary>
    ''' Presses Create fPKG with the output folder given, and waits until the program is done.
    ''' </summary>
    Public Sub Create(outputFolder As String)
        Form.SelectPKGDir.SelectedPath = outputFolder
        Form.createBtn.PerformClick()
        WaitUntil(Function() Form.TabControl1.Enabled AndAlso Not Form.pleaseWaitLabel.Visible AndAlso Messages.Count > 0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
        answerer.Dispose()
        If laidSevenZip Then IO.File.Delete(hostSevenZip)
        Directory.Delete(Work, True)
    End Sub
End Class
