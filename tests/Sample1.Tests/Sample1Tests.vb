Public Class Sample1Tests
    <Fact>
    Public Sub RefusedRegistrationStopsBeforeTheDatabaseIsOpened()
        Dim captions As New List(Of String)
        ' The message box is modal: a timer started before main closes it once it is open.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        captions.Add(box.Text)
                                        box.Close()
                                    Next
                                End Sub
        IO.File.Delete("sample1.tdb")
        closer.Start()
        Global.sample1.sample1.main()
        closer.Stop()

        Assert.Contains("sample1", captions)
        Assert.False(IO.File.Exists("sample1.tdb"))
    End Sub
End Class
