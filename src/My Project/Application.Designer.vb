Namespace My

    ''' <summary>
    ''' The start: the compiler's My template supplies Sub Main, which runs this application with
    ''' frmTransIn as its main form.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TIApp.frmTransIn
        End Sub
    End Class
End Namespace
