Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Opens Form1 as the program's main window.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.JoinDomain.Form1
        End Sub

    End Class

End Namespace
