''' <summary>
''' Tests frmMain's startup state, its save and exit buttons, and its error handling by clicking its
''' controls directly and checking the resulting ini file on disk. Blocking calls such as Main or a
''' click that may open a modal dialog run while a WinForms timer fires on the same UI thread,
''' inspecting or closing forms from inside that message loop. Every test reads or writes the same
''' IniPath, so each one first resets that file or directory itself.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Resolves to data\interface\HudShift.ini one directory above the executable's folder.
    ''' </summary>
    Private Shared ReadOnly IniPath As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "..", "data", "interface", "HudShift.ini"))

    ''' <summary>
    ''' Runs the action while a timer closes every dialog other than frmMain; returns their captions.
    ''' </summary>
    Private Shared Function DismissingDialogs(action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     ' ToArray snapshots OpenForms because closing a form removes
                                     ' it from the collection being enumerated.
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                         If TypeOf f IsNot frmMain Then captions.Add(f.Text) : f.Close()
                                     Next
                                 End Sub
            tmr.Start()
            action()
        End Using
        Return captions
    End Function

    <Fact>
    Public Sub StartOpensWindowWithFormatsAndDefault()
        Dim items As String() = Nothing, selected As Integer = -1, saveEnabled As Boolean
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     ' Stopping first makes the tick run once; Main blocks in its
                                     ' message loop until cmdExit closes the window.
                                     tmr.Stop()
                                     Dim frm As frmMain = Application.OpenForms.OfType(Of frmMain)().Single()
                                     items = frm.cmbOption.Items.Cast(Of String)().ToArray()
                                     selected = frm.cmbOption.SelectedIndex
                                     saveEnabled = frm.cmdCreate.Enabled
                                     frm.cmdExit.PerformClick()
                                 End Sub
            tmr.Start()
            HudShift.My.MyApplication.Main(New String() {})
        End Using

        Assert.Equal({"16:9 (1280x720, 1440x810, 1600x900, 1920x1080)", "15:9 (1280x768)",
                      "16:10 (1280x800, 1440x900, 1600x1000, 1680x1050, 1920x1200)", "5:4 (1280x1024)",
                      "5:4 (using the 4:3 WinCamera)"}, items)
        Assert.Equal(0, selected)
        Assert.True(saveEnabled)
    End Sub

    <Fact>
    Public Sub SaveWritesHeaderOfChosenFormatThenTail()
        ' Indexes match the combo items, so entry i is the header expected after choosing item i.
        Dim formats As String() = {"Format=16:9", "Format=15:9", "Format=16:10", "Format=5:4", "Format=5:4" & vbLf & "WinCamera=4:3"}
        For i As Integer = 0 To formats.Length - 1
            If i = 0 Then
                ' Deleting the whole folder makes the first save create the directory; later runs
                ' pre-fill 1000 characters so a leftover or appended file fails the equality
                ' check.
                If Directory.Exists(Path.GetDirectoryName(IniPath)) Then Directory.Delete(Path.GetDirectoryName(IniPath), True)
            Else
                File.WriteAllText(IniPath, New String("x"c, 1000))
            End If
            Dim frm As New frmMain()
            frm.Show()
            frm.cmbOption.SelectedIndex = i

            ' An empty list means the save showed no dialog.
            Assert.Empty(DismissingDialogs(Sub() frm.cmdCreate.PerformClick()))

            ' The expected text joins the header lines with vbLf but uses Environment.NewLine
            ' before the tail.
            Assert.Equal("[HudShift]" & vbLf & formats(i) & Environment.NewLine & HudShift.My.Resources.HudShift_tail, File.ReadAllText(IniPath))
            Assert.True(frm.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub ExitClosesWithoutWriting()
        If File.Exists(IniPath) Then File.Delete(IniPath)
        Dim frm As New frmMain()
        frm.Show()
        frm.cmdExit.PerformClick()

        Assert.True(frm.IsDisposed)
        Assert.False(File.Exists(IniPath))
    End Sub

    <Fact>
    Public Sub SaveReportsErrorAndClosesWhenIniCannotBeWritten()
        If File.Exists(IniPath) Then File.Delete(IniPath)
        ' A directory at the file's path makes the write fail, so the click must take its error
        ' path.
        Directory.CreateDirectory(IniPath)
        Try
            Dim frm As New frmMain()
            frm.Show()
            Dim captions As List(Of String) = DismissingDialogs(Sub() frm.cmdCreate.PerformClick())

            ' Exactly one dialog, with this caption, must appear before the form closes.
            Assert.Equal({"Ошибка"}, captions)
            Assert.True(frm.IsDisposed)
        Finally
            Directory.Delete(IniPath)
        End Try
    End Sub

End Class
