Public Class Form1Tests

    <Fact>
    Public Sub Start_OpensForm1WithIconAndDetailsChecked()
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
            Answer(form, Sub(box)
                             title = box.Text
                             box.Close()
                         End Sub)
            form.Button2.PerformClick()
        End Using
        Assert.Equal("Mkvalidator", title)
    End Sub

    ''' <summary>Shows the form, then hands the next other form that opens (a dialog) to answer.</summary>
    Private Shared Sub Answer(form As Form, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot form)
                                   If dialog Is Nothing Then Return
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        form.Show()
        timer.Start()
    End Sub

End Class
