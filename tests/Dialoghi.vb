Imports NUnit.Framework

' The parser reads numbers with the current culture, as the program does under LANG=it_IT.UTF-8.
<Assembly: SetCulture("it-IT")>

Module Dialoghi
    ' Runs azione while a timer hands every open modal dialog (frmModal, the message box) to
    ' rispondi, so that no test waits for a person.
    Sub ConRisposte(ByVal rispondi As Action(Of Form), ByVal azione As Action)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso f.Visible Then rispondi(f)
                                   Next
                               End Sub
        timer.Start()
        Try
            azione()
        Finally
            timer.Dispose()
        End Try
    End Sub
End Module
