''' <summary>
''' Checks Main's start-up against a deleted database file: the first window asks to create the
''' client table and confirms it, the about button opens one dialog, and a later window raises no
''' dialog.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainAsksForTheClientTableOnceAndOpensTheAboutBox()
        File.Delete("MidlDatabase.accdb")
        Dim main As New Main
        Dim first = Answering(Sub()
                                  main.Show()
                                  Pump()
                              End Sub, "Yes", "OK")
        Assert.Equal({"Kreiranje tabele 'Klijenti'", "Tabela kreirana"}, first)
        Assert.True(main.BtnKlijenti.Enabled)
        ' The about dialog gets an Action that closes it instead of a button text.
        Dim about = Answering(Sub() main.BtnOProgramu.PerformClick(), CType(Sub(f As Form) f.Close(), Action(Of Form)))
        Assert.Equal({"O programu ESIR"}, about)
        main.Close()
        Dim again As New Main
        ' The "Yes" and "OK" answers go unused here, so an empty caption list shows no dialog
        ' appeared.
        Assert.Empty(Answering(Sub()
                                   again.Show()
                                   Pump()
                               End Sub, "Yes", "OK"))
        again.Close()
    End Sub
End Class
