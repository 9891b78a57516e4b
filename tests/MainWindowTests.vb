<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainWindowTests

    <Fact>
    Public Sub Main_window_title_carries_the_version()
        Dim main As frm_Main = MyProject.Forms.frm_Main
        main.Show()
        Application.DoEvents()
        Assert.StartsWith("DortaTor, Inc. - ADP1051 - Version : ", main.Text)
        ' Str puts a leading space before a non-negative number, so this looks for the major
        ' version after a space and before a dot.
        Assert.Contains(Str(GetType(frm_Main).Assembly.GetName().Version.Major) & ".", main.Text)
    End Sub
End Class
