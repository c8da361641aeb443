' Runs the external mkvalidator tool on a video file the user picks and shows its output in a
' separate console window. Picking a file starts cmd.exe with the option chosen by the radio
' buttons and the quoted path, and then blocks until that console is closed. The one shared
' Process object is set up once when the form loads, and only its Arguments change per run. Its Id
' is kept while the console runs so that closing the form can kill it.
Imports System.IO

Public Class Form1

    Private InputVideo As String
    Private ProcessId As String
    ''' <summary>
    ''' This option applies until a radio button changes it; the spaces around it separate it from
    ''' the tool name and the path.
    ''' </summary>
    Private switch As String = " --details "
    Private WithEvents mk_proc As New Process

#Region "Processes"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Proc_Info()

    End Sub

    'File Dialog
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Dim OpenFile As New OpenFileDialog

        With OpenFile
            .Title = "Open Source File"
            .Multiselect = False
            .Filter = "Video Files|*.mkv;*.webm|All Files|*.*"
        End With

        ' When the dialog is cancelled, no check runs and the box is cleared.
        If OpenFile.ShowDialog() = DialogResult.OK Then

            InputVideo = OpenFile.FileName
            TextBox1.Text = Path.GetFileName(InputVideo)

            File_examination()
        Else
            TextBox1.Text = ""
        End If

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Open_Processes_check()

        ' Application.Exit closes the forms again, raising this event once more.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()

    End Sub

    Private Sub Proc_Info()


        mk_proc.StartInfo.FileName = "cmd.exe"

        mk_proc.StartInfo.UseShellExecute = True

    End Sub

    Private Sub Open_Processes_check()

        Try
            For Each clsProcess As Process In Process.GetProcesses()

                ' Only the console recorded by File_examination matches; any exception ends the
                ' loop silently through the empty Catch.
                If (clsProcess.Id > 0 AndAlso clsProcess.Id = ProcessId) Then

                    clsProcess.Kill()

                End If

            Next

        Catch
        End Try

    End Sub

    Private Sub File_examination()

        ' With the default option and the file C:\a b.mkv this gives /k mkvalidator.exe --details
        ' "C:\a b.mkv"; /k keeps the console open after the tool ends, and the quotes keep spaces
        ' in the path.
        Dim process_call As String = " /k mkvalidator.exe" & switch & """" & InputVideo & """"

        mk_proc.StartInfo.Arguments = process_call

        mk_proc.Start()
        ProcessId = mk_proc.Id
        ' Blocks the UI thread until the user closes the console window.
        mk_proc.WaitForExit()
        mk_proc.Close()
        ' The console has ended: forget its Id, which the system may give to another process.
        ProcessId = Nothing

        TextBox1.Text = ""

    End Sub

#End Region

#Region "Button/Checkbox"

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        MessageBox.Show("Mkvalidator Is a command line tool to verify Matroska files for spec conformance." & vbCrLf & vbCrLf &
        "It currently checks For missing mandatory element, EBML 'junk' data (use of unknown IDs), bad track or cues (index) entries and profile violation (like a v1 file using v2 features).", "Mkvalidator")

    End Sub


#Region "Checkboxes"

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Each handler overwrites the single shared option, so each run passes exactly one option.
        switch = " --no-warn "
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        switch = " --live "
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        switch = " --details "
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        switch = " --divx "
    End Sub


    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        switch = " --quick "
    End Sub

    Private Sub RadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton6.CheckedChanged
        switch = " --quiet "
    End Sub

#End Region

#End Region

End Class
