' Writes a HUD shift INI file for a chosen screen aspect ratio. On load, the form fills the combo
' box with five ratio choices and preselects the one that matches the primary monitor size. The
' create button is enabled only while a choice is selected. Creating writes the header resource
' for that ratio, followed by a shared tail resource, to a path resolved from the executable's
' folder. The form then closes.
Imports System.IO
Imports System.Text

Public Class frmMain

    Private Const IniRelativePath As String = "..\data\interface\HudShift.ini"

#Region " Подпрограммы И функции "

    Private Function GetINIPath() As String
        ' GetFullPath collapses the "..", so an executable in C:\Game\bin gives
        ' C:\Game\data\interface\HudShift.ini.
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), IniRelativePath))
    End Function

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call FillList()
        Call UpdateUI()
        ' This must run after FillList, because setting SelectedIndex needs the items to exist;
        ' the resulting SelectedIndexChanged reruns UpdateUI, which enables the create button.
        Call SelectDefaultValue()

        ' If icon extraction fails, the error is ignored and the form keeps its default icon.
        Try
            Me.Icon = System.Drawing.Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateUI()
        cmdCreate.Enabled = (cmbOption.SelectedIndex >= 0)
        lblStatus.Text = "Файл: " & GetINIPath()
    End Sub

    Private Sub SelectDefaultValue()
        ' Only exact sizes match, so 1680x1050 selects index 2, while an unlisted size leaves
        ' nothing selected and create stays disabled; index 4 is never chosen here.
        Dim sz As Size = SystemInformation.PrimaryMonitorSize

        ' 16:9
        If (sz.Width = 1280) And (sz.Height = 720) OrElse _
           (sz.Width = 1440) And (sz.Height = 810) OrElse _
           (sz.Width = 1600) And (sz.Height = 900) OrElse _
           (sz.Width = 1920) And (sz.Height = 1080) Then
            cmbOption.SelectedIndex = 0
        End If

        ' 15:9
        If (sz.Width = 1280) And (sz.Height = 768) Then
            cmbOption.SelectedIndex = 1
        End If

        ' 16:10
        If (sz.Width = 1280) And (sz.Height = 800) OrElse _
           (sz.Width = 1440) And (sz.Height = 900) OrElse _
           (sz.Width = 1600) And (sz.Height = 1000) OrElse _
           (sz.Width = 1680) And (sz.Height = 1050) OrElse _
           (sz.Width = 1920) And (sz.Height = 1200) Then
            cmbOption.SelectedIndex = 2
        End If

        ' 5:4
        If (sz.Width = 1280) And (sz.Height = 1024) Then
            cmbOption.SelectedIndex = 3
        End If
    End Sub

    Private Sub FillList()
        cmbOption.Items.AddRange(New String() {"16:9 (1280x720, 1440x810, 1600x900, 1920x1080)", _
                                               "15:9 (1280x768)", _
                                               "16:10 (1280x800, 1440x900, 1600x1000, 1680x1050, 1920x1200)", _
                                               "5:4 (1280x1024)", _
                                               "5:4 (using the 4:3 WinCamera)"})
    End Sub

    Private Function GetHeader() As String
        ' Indexes follow the item order in FillList; with no selection (-1) the header is empty.
        Select Case cmbOption.SelectedIndex
            ' 16:9 (1280x720, 1440x810, 1600x900, 1920x1080)
            Case 0
                Return My.Resources.HudShift_start_16_9

            ' 15:9 (1280x768)
            Case 1
                Return My.Resources.HudShift_start_15_9

            ' 16:10 (1280x800, 1440x900, 1600x1000, 1680x1050, 1920x1200)
            Case 2
                Return My.Resources.HudShift_start_16_10

            ' 5:4 (1280x1024)
            Case 3
                Return My.Resources.HudShift_start_5_4

            ' 5:4 (using the 4:3 WinCamera)
            Case 4
                Return My.Resources.HudShift_start_5_4_cam

            Case Else
                Return String.Empty
        End Select
    End Function

    Private Sub cmbOption_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOption.SelectedIndexChanged
        Call UpdateUI()
    End Sub

    Private Sub cmdCreate_Click(sender As Object, e As EventArgs) Handles cmdCreate.Click
        Dim cPath As String = Path.GetDirectoryName(GetINIPath())
        Try
            If Directory.Exists(cPath) = False Then
                Directory.CreateDirectory(cPath)
            End If

            ' OpenOrCreate followed by SetLength(0) empties an existing file, so a shorter new
            ' file leaves no old bytes behind.
            Using fs As New FileStream(GetINIPath(), FileMode.OpenOrCreate)
                fs.SetLength(0)

                Using sw As New StreamWriter(fs, System.Text.Encoding.Default)
                    ' The header gets a line break of its own, and the tail is appended after it
                    ' unchanged.
                    sw.WriteLine(GetHeader())
                    sw.Write(My.Resources.HudShift_tail)
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Что-то пошло не так: " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Ошибка")
        End Try

        ' The form closes even after the error message is shown.
        Me.Close()
    End Sub

    Private Sub lblStatus_Click(sender As Object, e As EventArgs) Handles lblStatus.Click
        ' Shows the status text, including the full INI path, in a message box.
        MsgBox(lblStatus.Text)
    End Sub
#End Region

End Class
