' Each test shows its own frmMain, as Sub Main does, and works it through its controls and messages.
' Tests run in order within this class, so one modal form at a time is open.
Public Class frmMainTests
    Implements IDisposable

    Private ReadOnly main As New frmMain
    ''' <summary>
    ''' Each test gets a fresh instance, so each test also gets its own empty random folder under
    ''' the temp path, which stands in for the disc.
    ''' </summary>
    Private ReadOnly disc As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(disc)
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is disposed before the folder is deleted, so nothing the form still holds keeps
        ' the folder busy.
        main.Dispose()
        Directory.Delete(disc, True)
    End Sub

    Private Function Find(Of T As Control)(form As Form, name As String) As T
        ' Searches nested controls too; Single throws unless exactly one control has the name.
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ' Runs act while a timer hands each form that opens over frmMain to answer; returns their captions.
    Private Function Answering(act As Action, answer As Action(Of Form)) As List(Of String)
        Dim captions As New List(Of String)
        ' This Windows Forms timer ticks on the UI thread's message loop, so it keeps firing while
        ' act is blocked in a form's own loop.
        Using tick As New Timer With {.Interval = 100}
            AddHandler tick.Tick, Sub()
                                      ' The list is copied first because closing a form changes
                                      ' OpenForms while it is being walked.
                                      For Each f In Application.OpenForms.Cast(Of Form).Where(Function(o) o IsNot main).ToList()
                                          captions.Add(f.Text)
                                          answer(f)
                                      Next
                                  End Sub
            tick.Start()
            act()
        End Using
        Return captions
    End Function

    ' Types the disc folder, ending in "/", into the drive box and clicks チェック開始, closing any
    ' message box; returns their captions.
    Private Function Check() As List(Of String)
        ' The trailing "/" keeps the typed path from matching any listed drive, which
        ' StartListsOnlyCdromDrives checks never contains "/".
        Find(Of ComboBox)(main, "cboDrives").Text = disc & "/"
        Return Answering(Sub() Find(Of Button)(main, "cmdCheck").PerformClick(), Sub(f) f.Close())
    End Function

    ' Writes VIDEO_TS/VIDEO_TS.IFO on the disc: header in bytes 0-11, mask at offset 35, zeros around.
    Private Sub WriteIfo(header As String, mask As Byte)
        ' This makes 64 zero bytes (indexes 0 to 63), so offset 35 falls inside the file.
        Dim ifo(63) As Byte
        Text.Encoding.ASCII.GetBytes(header).CopyTo(ifo, 0)
        ifo(35) = mask
        Directory.CreateDirectory(Path.Combine(disc, "VIDEO_TS"))
        File.WriteAllBytes(Path.Combine(disc, "VIDEO_TS", "VIDEO_TS.IFO"), ifo)
    End Sub

    Private Function Ticked() As Boolean()
        Return Enumerable.Range(1, 8).Select(Function(i) Find(Of CheckBox)(main, "chkRegion" & i).Checked).ToArray()
    End Function

    <Fact>
    Public Sub StartListsOnlyCdromDrives()
        Dim cdrom = Environment.GetEnvironmentVariable("STANDIN_CDROM")
        Dim drives = Find(Of ComboBox)(main, "cboDrives")
        Assert.Contains(cdrom, drives.Items.Cast(Of String))
        Assert.DoesNotContain("/", drives.Items.Cast(Of String))
        Assert.Equal(cdrom, drives.Text)
        Assert.False(Find(Of GroupBox)(main, "grpInformation").Enabled)
    End Sub

    <Fact>
    Public Sub AboutItemOpensAboutBox()
        Dim shown As String = Nothing
        ' WndProc is protected, so it is called through reflection, with IDM_ABOUT sent as the
        ' system command's wParam.
        Dim about = Message.Create(main.Handle, frmMain.WM_SYSCOMMAND, New IntPtr(frmMain.IDM_ABOUT), IntPtr.Zero)
        Answering(Sub() GetType(frmMain).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main, {about}),
                  Sub(f)
                      shown = Find(Of Label)(f, "lblAppName").Text
                      Find(Of Button)(f, "cmdOK").PerformClick()
                  End Sub)
        Assert.Equal(frmMain.strAppName, shown)
        ' Clicking OK must have closed the About box, not just hidden it.
        Assert.Empty(Application.OpenForms.OfType(Of frmAbout))
    End Sub

    <Fact>
    Public Sub CheckTicksTheRegionsTheMaskAllows()
        WriteIfo("DVDVIDEO-VMG", &HF5)
        ' A valid file shows no message box; with &HF5 (binary 11110101) only bits 1 and 3 are
        ' clear, and regions 2 and 4 are ticked.
        Assert.Empty(Check())
        Assert.Equal({False, True, False, True, False, False, False, False}, Ticked())
        Assert.True(Find(Of GroupBox)(main, "grpRegion").Enabled)
        Assert.True(Find(Of GroupBox)(main, "grpInformation").Enabled)
        Assert.Equal("(ボリュームラベルなし)", Find(Of TextBox)(main, "txtVolLabel").Text)
    End Sub

    <Fact>
    Public Sub CheckWithoutVideoTsSaysSoAndFillsTheLabel()
        ' A missing VIDEO_TS folder shows exactly one message box, captioned with the application
        ' name.
        Assert.Equal({frmMain.strAppName}, Check())
        Assert.DoesNotContain(True, Ticked())
        Assert.Equal("(ボリュームラベルなし)", Find(Of TextBox)(main, "txtVolLabel").Text)
    End Sub

    <Fact>
    Public Sub CheckOfAShortFileLeavesTheNextCheckWorking()
        Directory.CreateDirectory(Path.Combine(disc, "VIDEO_TS"))
        ' This file has only the 12 header bytes, so there is no byte at offset 35.
        File.WriteAllBytes(Path.Combine(disc, "VIDEO_TS", "VIDEO_TS.IFO"), Text.Encoding.ASCII.GetBytes("DVDVIDEO-VMG"))
        Assert.Equal({frmMain.strAppName}, Check())
        WriteIfo("DVDVIDEO-VMG", &HFE)
        Assert.Empty(Check())
        ' &HFE clears only bit 0, which ticks region 1 alone.
        Assert.Equal({True, False, False, False, False, False, False, False}, Ticked())
    End Sub

    <Fact>
    Public Sub CheckRejectsAnotherHeader()
        ' The header differs only in its last three letters, and the check rejects it with one
        ' message box.
        WriteIfo("DVDVIDEO-VTS", &HF5)
        Assert.Equal({frmMain.strAppName}, Check())
        Assert.DoesNotContain(True, Ticked())
        Assert.False(Find(Of GroupBox)(main, "grpRegion").Enabled)
    End Sub

End Class
