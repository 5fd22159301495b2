' The program's own Form1, started as the program starts it, on the stand-in Inventor of stubs/.
Public Class FormTests
    Private ReadOnly workspace As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly part As String = IO.Path.Combine(workspace, "parts", "Bracket.ipt")

    ' A stand-in drawing: the full path of one referenced file a line.
    Private Function Drawing(relativePath As String, ParamArray references() As String) As String
        Dim path = IO.Path.Combine(workspace, relativePath)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllLines(path, references)
        Return path
    End Function

    Private Function Started() As IV_FIND_2D.Form1
        Environment.SetEnvironmentVariable("INVENTOR_DOCUMENT", part)
        Environment.SetEnvironmentVariable("INVENTOR_WORKSPACE", workspace)
        IV_FIND_2D.My.MyProject.Forms.Form1 = Nothing
        IV_FIND_2D.My.MyProject.Forms.Form1.Show()
        Return IV_FIND_2D.My.MyProject.Forms.Form1
    End Function

    ' Two drawings reference the part, one another part only, a template, one in other letter case and
    ' one that cannot be opened while the search runs.
    Private Function Searched(ByRef found() As String) As IV_FIND_2D.Form1
        found = {Drawing("a.idw", part), Drawing("sub/b.idw", part.Replace("Bracket", "Other"), part)}
        Drawing("c.idw", part.Replace("Bracket", "Other"))
        Drawing("Templates/t.idw", part)
        Drawing("d.idw", part.ToUpper())
        Dim form = Started()
        Using locked As New IO.FileStream(Drawing("e.idw", part), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
            form.Start.PerformClick()
        End Using
        Return form
    End Function

    <Fact>
    Public Sub StartCountsEveryDrawingAndTitlesTheDocument()
        Drawing("a.idw") : Drawing("sub/b.idw") : Drawing("Templates/t.idw")
        Dim form = Started()
        Assert.Equal("DRAWINGS IN PROJECT = 3", form.Label1.Text)
        Assert.EndsWith(">> Bracket.ipt", form.Text)
    End Sub

    <Fact>
    Public Sub SearchListsExactlyTheDrawingsThatReferenceTheDocument()
        Dim found() As String = Nothing
        Dim form = Searched(found)
        Dim listed = form.ListView1.Items.Cast(Of ListViewItem).OrderBy(Function(item) item.Text)
        Assert.Equal({"a.idw", "b.idw"}, listed.Select(Function(item) item.Text))
        Assert.Equal(found, listed.Select(Function(item) item.ToolTipText))
        Assert.Equal("REFERENCED DRAWINGS = 2", form.gb_refdrawings.Text)
        Assert.Equal("NOT BUSY (DONE)", form.gbbusy.Text)
        form.Start.PerformClick() : form.Start.PerformClick() ' each search starts anew; e.idw opens now
        Assert.Equal(3, form.ListView1.Items.Count)
        Assert.Equal("REFERENCED DRAWINGS = 3", form.gb_refdrawings.Text)
    End Sub

    <Fact>
    Public Sub OpenOpensThePickedDrawingAndNothingWithoutOne()
        Dim form = Searched(Nothing)
        Dim picked = form.ListView1.Items(0)
        picked.Selected = True
        picked.Selected = False
        form.open.PerformClick()
        Assert.Equal(part, form.inventorApp.ActiveDocument.FullFileName)
        picked.Selected = True
        form.open.PerformClick()
        Assert.Equal(picked.ToolTipText, form.inventorApp.ActiveDocument.FullFileName)
        form.Start.PerformClick() ' now for the opened drawing, which no drawing references
        Assert.Equal(0, form.ListView1.Items.Count)
        Assert.Equal("REFERENCED DRAWINGS = 0", form.gb_refdrawings.Text)
    End Sub
End Class
