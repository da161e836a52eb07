' Lets the user pick an optical drive, checks whether its disc holds a DVD-Video management file,
' and shows the disc's allowed regions as eight checkboxes. On load, the form fills the drive list
' and adds an About item to the window's system menu. WndProc catches that item's command.
' Clicking the check button reads the first 36 bytes of VIDEO_TS\VIDEO_TS.IFO and tests its
' 12-character identifier. It then passes the byte at offset 35 to the shared RC object, whose
' flags are read back into the checkboxes.
Imports System.Text

Public Class frmMain

    Public Sub New()
        MyBase.New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' One instance is reused across checks; each check sets Mask before reading any RegionNAllowed
    ''' flag.
    ''' </summary>
    Private RC As New RegionCheck

    ''' <summary>
    ''' Members follow the order of the Win32 GetDriveType return codes, so the integer result maps
    ''' directly: 5 becomes CDROM.
    ''' </summary>
    Public Enum DriveType
        Unknown
        NoRootDir
        Removable
        Fixed
        Remote
        CDROM
        RAMDisk
    End Enum
    ''' <summary>
    ''' Expects a root path such as "D:\", the form Environment.GetLogicalDrives returns.
    ''' </summary>
    Public Declare Function GetDriveType Lib "kernel32.dll" Alias "GetDriveTypeA" (ByVal lpRootPathName As String) As Integer
    Public Const WM_SYSCOMMAND As Int32 = &H112
    Public Const MF_SEPARATOR As Int32 = &H800
    Public Const MF_STRING As Int32 = &H0
    ''' <summary>
    ''' Command id of the appended system-menu item; WndProc compares WParam against it.
    ''' </summary>
    Public Const IDM_ABOUT As Int32 = 1010
    Public Const strAppName As String = "DVD Video Region情報"
    Public Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As System.IntPtr, ByVal bRevert As Int32) As System.IntPtr
    Public Declare Function AppendMenu Lib "user32" Alias "AppendMenuA" (ByVal hMenu As IntPtr, ByVal wFlags As Int32, ByVal wIDNewItem As Int32, <MarshalAs(UnmanagedType.LPStr)> ByVal lpNewItem As String) As Int32

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Public Function GetDriveTypeEx(ByVal drive As String) As DriveType
        Return GetDriveType(drive)
    End Function

    ''' <summary>
    ''' Only the About command is consumed, with Result set to zero and the base call skipped; every
    ''' other message, including other system commands such as move or close, reaches the base
    ''' handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case (m.Msg)
            Case WM_SYSCOMMAND
                If (m.WParam.ToInt32 = IDM_ABOUT) Then
                    Dim frm As New frmAbout
                    frm.ShowDialog()
                    frm.Dispose()
                    m.Result = IntPtr.Zero
                    Exit Sub
                End If
        End Select
        MyBase.WndProc(m)
    End Sub

    Private Sub cmdCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheck.Click
        Dim myVolLabel As String
        Dim myDVDVideo_VMG As String
        ' The upper bound 35 gives 36 bytes, indices 0 to 35, so FileGet reads exactly that many
        ' bytes from the start of the file.
        Dim RegByte(35) As Byte
        myVolLabel = ""
        txtVolLabel.Text = myVolLabel
        grpInformation.Enabled = True
        grpRegion.Enabled = False
        chkRegion1.Checked = False
        chkRegion2.Checked = False
        chkRegion3.Checked = False
        chkRegion4.Checked = False
        chkRegion5.Checked = False
        chkRegion6.Checked = False
        chkRegion7.Checked = False
        chkRegion8.Checked = False

        Try
            ' Dir with the Volume attribute returns the disc label; a failure such as an empty
            ' drive disables the information group.
            myVolLabel = Dir(cboDrives.Text, FileAttribute.Volume)
        Catch ex As Exception
            MessageBox.Show(ex.Message, strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            grpInformation.Enabled = False
            Exit Sub
        End Try

        'udfがVIDEO_TS.IFOの存在を確認せずにVIDEO_TS\VIDEO_TS.IFOを開くとき、
        'エラーが発生するため、この工程が必要
        Try
            ' File number 1 is fixed; once the open succeeds, both the FileGet success and failure
            ' paths pass through FileClose(1) before leaving.
            FileOpen(1, cboDrives.Text & "VIDEO_TS\VIDEO_TS.IFO", OpenMode.Binary, OpenAccess.Read, OpenShare.Default)
        Catch ex As IO.DirectoryNotFoundException
            MessageBox.Show(Strings.Left(cboDrives.Text, 1) & "ドライブに入っているのはDVD Videoではないようです。", strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Even when the disc is rejected, its label is still shown.
            If myVolLabel = "" Then
                txtVolLabel.Text = "(ボリュームラベルなし)"
            Else
                txtVolLabel.Text = myVolLabel
            End If
            Exit Sub
        Catch ex As UnauthorizedAccessException
            MessageBox.Show("VIDEO_TS.IFOが存在しないか、もしくは、" & ControlChars.CrLf & "I/Oエラー・セキュリティエラーのいずれかが発生しました。", strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            If myVolLabel = "" Then
                txtVolLabel.Text = "(ボリュームラベルなし)"
            Else
                txtVolLabel.Text = myVolLabel
            End If
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            grpInformation.Enabled = False
            Exit Sub
        End Try

        Try
            FileGet(1, RegByte)
        Catch ex As Exception
            MessageBox.Show(ex.Message, strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            FileClose(1)
            grpInformation.Enabled = False
            Exit Sub
        End Try

        Try
            FileClose(1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'ボリュームラベルがDVDVIDEO-VMという文字列であるかを確認
        myDVDVideo_VMG = Strings.Left(Encoding.GetEncoding("Shift_JIS").GetString(RegByte), 12)
        If myVolLabel = "" Then
            txtVolLabel.Text = "(ボリュームラベルなし)"
        Else
            txtVolLabel.Text = myVolLabel
        End If
        If myDVDVideo_VMG <> "DVDVIDEO-VMG" Then
            MessageBox.Show(Strings.Left(cboDrives.Text, 1) & "ドライブに入っているのは正しいDVD Videoではないようです。", strAppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Index 35 is the last byte read. Mask must be set before the flags below are read, or
        ' they reflect the previous disc.
        RC.Mask = RegByte(35)
        chkRegion1.Checked = RC.Region1Allowed
        chkRegion2.Checked = RC.Region2Allowed
        chkRegion3.Checked = RC.Region3Allowed
        chkRegion4.Checked = RC.Region4Allowed
        chkRegion5.Checked = RC.Region5Allowed
        chkRegion6.Checked = RC.Region6Allowed
        chkRegion7.Checked = RC.Region7Allowed
        chkRegion8.Checked = RC.Region8Allowed
        grpRegion.Enabled = True
        grpInformation.Enabled = True
    End Sub

    ''' <summary>
    ''' Only drives reported as CDROM are listed. The first one found becomes the selection. If
    ''' there are none, the combo stays empty and a later check fails in Dir or FileOpen.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grpInformation.Enabled = False
        Dim DrvLetters As String() = Environment.GetLogicalDrives()
        Dim i As Integer

        For i = 0 To UBound(DrvLetters)
            Select Case GetDriveTypeEx(DrvLetters(i))
                Case DriveType.CDROM
                    If cboDrives.Text = "" Then cboDrives.Text = DrvLetters(i)
                    cboDrives.Items.Add(DrvLetters(i))
            End Select
        Next

        Dim hSysMenu As System.IntPtr
        ' Passing False returns the window's current system menu so items can be appended to it.
        hSysMenu = GetSystemMenu(Me.Handle, False)
        AppendMenu(hSysMenu, MF_SEPARATOR, 0, "")
        AppendMenu(hSysMenu, MF_STRING, IDM_ABOUT, "このプログラムについて...")

    End Sub

End Class
