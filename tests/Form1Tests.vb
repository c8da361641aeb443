Imports System.IO
Imports System.Reflection

Public Class Form1Tests

    <Fact>
    Public Sub Start_OpensForm1WithIconAndDetailsChecked()
        ' Checks that the assembly's entry point is declared on Form1, so starting the program
        ' opens this form. The form is shown before the asserts so that any setup done on load has
        ' already run.
        Assert.Equal(GetType(Form1), GetType(Form1).Assembly.EntryPoint.DeclaringType)
        Using form As New Form1
            form.Show()
            Assert.NotNull(form.Icon)
            Assert.True(form.RadioButton3.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Info_ShowsMkvalidatorBox()
        Dim title As String = Nothing
        Using form As New Form1
            ' Answer has to be set up before the click, because the box is modal and PerformClick
            ' does not return until it closes. The timer tick runs inside that modal loop, records
            ' the caption and closes the box.
            Answer(form, Sub(box)
                             title = box.Text
                             box.Close()
                         End Sub)
            form.Button2.PerformClick()
        End Using
        Assert.Equal("Mkvalidator", title)
    End Sub

    <Fact>
    Public Sub Validate_CancelRunsNothing_OpenRunsConsoleOnChosenFile()
        Dim video As String = Matroska()
        Using form As New Form1
            form.TextBox1.Text = "old.mkv"
            ' Cancelling the dialog must clear the earlier text and build no command, so the
            ' arguments read back are empty.
            Answer(form, Sub(dialog) dialog.CancelButton.PerformClick())
            form.Button1.PerformClick()
            Assert.Equal("", form.TextBox1.Text)
            Assert.Equal("", Arguments(form))

            ' The second click chooses a real file. The expected arguments quote the path because
            ' the folder name holds a space.
            Answer(form, Sub(dialog) Choose(dialog, video))
            form.Button1.PerformClick()
            Assert.Null(Field("ProcessId").GetValue(form)) ' the ended console's Id, which may be reused, is not kept for the close
            Assert.Equal(" /k mkvalidator.exe --details """ & video & """", Arguments(form))
            Assert.Equal("", form.TextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Switches_EachSetsTheFlagOfTheNextCheck()
        Dim video As String = Matroska()
        Dim flags() As String = {"--no-warn", "--live", "--details", "--divx", "--quick", "--quiet"}
        Using form As New Form1
            ' Each n checks one radio button and expects flags(n - 1); for example, n = 3 expects
            ' "--details", the same button the first test finds checked. Every click opens a new
            ' dialog, so each pass sets up a new answer.
            For n As Integer = 1 To 6
                CType(form.GroupBox1.Controls("RadioButton" & n), RadioButton).Checked = True
                Answer(form, Sub(dialog) Choose(dialog, video))
                form.Button1.PerformClick()
                Assert.Equal(" /k mkvalidator.exe " & flags(n - 1) & " """ & video & """", Arguments(form))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Close_EndsTheLastConsoleAndClosesTheForm()
        Using console As Process = Process.Start("sleep", "30"), form As New Form1
            form.Show()
            ' Stores the sleeping process's Id as text in the private field, as a run would leave
            ' it. Closing the form should then end that process, which WaitForExit confirms within
            ' 5000 ms.
            Field("ProcessId").SetValue(form, CStr(console.Id))
            form.Close()
            Application.DoEvents() ' takes the quit that Application.Exit posts, so later tests still show dialogs
            Assert.True(console.WaitForExit(5000))
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    ''' <summary>A file with an EBML header whose DocType is matroska, in a folder whose name has a space.</summary>
    Private Shared Function Matroska() As String
        Dim video As String = Path.Combine(Path.GetTempPath(), "mk tests", "a.mkv")
        Directory.CreateDirectory(Path.GetDirectoryName(video))
        File.WriteAllBytes(video, New Byte() {&H1A, &H45, &HDF, &HA3, &H8B, &H42, &H82, &H88, &H6D, &H61, &H74, &H72, &H6F, &H73, &H6B, &H61})
        Return video
    End Function

    Private Shared Function Field(name As String) As FieldInfo
        ' Finds a non-public instance field of Form1; a wrong name yields Nothing, and GetValue or
        ' SetValue then fails.
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    Private Shared Function Arguments(form As Form1) As String
        ' Gets the Process through a non-public instance property and returns its
        ' StartInfo.Arguments, the command line the tests compare.
        Dim console = CType(GetType(Form1).GetProperty("mk_proc", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), Process)
        Return console.StartInfo.Arguments
    End Function

    ''' <summary>Types the path into the file dialog's name box and presses Open.</summary>
    Private Shared Sub Choose(dialog As Form, file As String)
        ' Skips DropDownList combo boxes, which cannot take typed text, and types the path into
        ' the first editable one.
        dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = file
        dialog.AcceptButton.PerformClick()
    End Sub

    ''' <summary>Shows the form, then hands the next other form that opens (a dialog) to answer.</summary>
    Private Shared Sub Answer(form As Form, answer As Action(Of Form))
        ' Polls every 200 ms because the click that opens the dialog blocks until the dialog
        ' closes, but this timer still ticks inside the modal loop.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot form)
                                   ' The timer is disposed before answer runs, so a further form
                                   ' opened by answer is not handled again.
                                   If dialog Is Nothing Then Return
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        ' Showing the form first makes it an open form, and the tick then excludes it by
        ' reference.
        form.Show()
        timer.Start()
    End Sub

End Class
