''' <summary>
''' Drives a shown Form1 through its own controls, writes small poem files into a fresh temp folder,
''' and checks what Start Process leaves in the output folder. Process fills the file list and
''' output box and then clicks the button, and NewFolder supplies the folder and its out subfolder.
''' One test checks the generated script line by line. The other checks a repeated run, an empty
''' last file, and the script tag written to usage.txt and bipta.htm.
''' </summary>
Public Class Form1Tests

    ' Lists the poem files and the output path on a shown Form1, as a user would, then clicks
    ' Start Process.
    Private Shared Sub Process(form As bipta.Form1, outFile As String, ParamArray inFiles() As String)
        ' Find searches only the form's direct children, and indexing 0 throws if no control with
        ' that name exists.
        Dim list As ListBox = form.Controls.Find("lstInFiles", False)(0)
        ' Clearing first makes a second call replace the list instead of adding to it.
        list.Items.Clear()
        list.Items.AddRange(inFiles)
        form.Controls.Find("txtOutFile", False)(0).Text = outFile
        CType(form.Controls.Find("btnProcess", False)(0), Button).PerformClick()
    End Sub

    Private Shared Function NewFolder() As String
        ' A random folder name keeps each test's files apart from other runs.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' CreateDirectory also creates the parent folder, so one call makes both folders.
        Directory.CreateDirectory(Path.Combine(dir, "out"))
        Return dir
    End Function

    <Fact>
    Public Sub StartProcessWritesThePoemsScriptUsageAndPage()
        Dim dir As String = NewFolder()
        ' The double quotes in the first line should come out as single quotes, and the blank line
        ' should become an empty string entry.
        File.WriteAllLines(Path.Combine(dir, "a.txt"), {"Say ""hi""", "", "end"})
        File.WriteAllLines(Path.Combine(dir, "b.txt"), {"two"})
        Dim js As String = Path.Combine(dir, "out", "poems.js")
        Using form As New bipta.Form1
            ' The form is shown before clicking, because PerformClick raises Click only on a
            ' visible, enabled button.
            form.Show()
            Process(form, js, Path.Combine(dir, "a.txt"), Path.Combine(dir, "b.txt"))
        End Using

        ' Two input files give two inner arrays and Math.random() * 2. Line indexes restart at 0
        ' for each poem, and a blank line follows each poem's entries.
        Assert.Equal({
            "// Define the poems",
            "// If there are n poems, need n new arrays inside the main one.",
            "// The poem titles are kept in the same arrays as the poems",
            "",
            "var poems = new Array(new Array(),new Array());",
            "",
            "// Add the poem lines to the array",
            "// NOTE Arrays start at 0",
            "",
            "",
            "poems[0][0]=""Say 'hi'"";",
            "poems[0][1]="""";",
            "poems[0][2]=""end"";",
            "",
            "poems[1][0]=""two"";",
            "",
            "// Define the variables",
            "// NOTE - There are n poems, and PoemNum runs from 0 to n-1",
            "",
            "var count=0;",
            "var poemNum=Math.floor(Math.random() * 2);",
            "",
            "// Write the poems to the HTML page",
            "for (count=0;count<poems[poemNum].length;count++){",
            "document.write(poems[poemNum][count] + '<br>');",
            "}"}, File.ReadAllLines(js))
        ' Only the existence of these two files is checked here.
        Assert.True(File.Exists(Path.Combine(dir, "out", "usage.txt")))
        Assert.True(File.Exists(Path.Combine(dir, "out", "bipta.htm")))
    End Sub

    <Fact>
    Public Sub EmptyLastFileSecondRunAndTheOutputFolder()
        Dim dir As String = NewFolder()
        File.WriteAllLines(Path.Combine(dir, "a.txt"), {"one", "two"})
        File.WriteAllText(Path.Combine(dir, "empty.txt"), "")
        Dim js As String = Path.Combine(dir, "out", "poems.js")
        Using form As New bipta.Form1
            form.Show()
            Dim lines As Control = form.Controls.Find("lblLines", False)(0)
            Process(form, js, Path.Combine(dir, "a.txt"), Path.Combine(dir, "empty.txt"))
            ' a.txt has two lines and empty.txt has none, so the label shows 2 rather than 4.
            Process(form, js, Path.Combine(dir, "a.txt"), Path.Combine(dir, "empty.txt"))
            ' The second run counts its own two lines only.
            Assert.StartsWith("Total Lines processed:  2 ", lines.Text)
        End Using

        ' The empty last file still has its array in the declaration.
        Assert.Contains("var poems = new Array(new Array(),new Array());", File.ReadAllLines(js))
        ' usage.txt and bipta.htm stand beside the JS file and name it alone.
        Dim tag As String = "<script language=""JavaScript"" type=""text/javascript"" src=""poems.js""></script>"
        ' The src holds only the file name, not the full output path.
        Assert.Contains(tag, File.ReadAllLines(Path.Combine(dir, "out", "usage.txt")))
        Assert.Contains(tag, File.ReadAllLines(Path.Combine(dir, "out", "bipta.htm")))
    End Sub

End Class
