Imports System.IO
Partial Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    <STAThread()> Shared Sub Main()
        Application.Run(New Form1)
    End Sub

    'Module level variable to count all the lines processed
    Dim lineNum As Integer

    Private Sub btnInFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInFile.Click
        Dim fi As Integer

        With OpenFileDialog1
            'get input files
            If .ShowDialog = DialogResult.OK Then
                'test if file list to be cleared
                If radClear.Checked = True Then lstInFiles.Items.Clear()
                'if some selected, add to list.
                If .FileNames.Length > 0 Then
                    'get each file
                    For fi = 0 To UBound(.FileNames)
                        'add each file to ListBox
                        lstInFiles.Items.Add(.FileNames(fi))
                    Next
                End If
            End If
            .Dispose()
        End With
    End Sub

    Private Sub btnOutFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutFile.Click
        'Get output filename
        With SaveFileDialog1
            If .ShowDialog = DialogResult.OK Then
                txtOutFile.Text = .FileName
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Both checks always run, so both error boxes can appear. Only when both pass is the JS file
    ''' written, followed by usage.txt and bipta.htm in the same folder.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        'variable to see if error in file selection
        Dim fileErr As Boolean = False
        Dim numPoems As Integer = 0

        'Now check to see if input and output files have been selected
        'lstInFiles
        checkFileList(fileErr)

        'txtOutFile text
        checkOutFile(fileErr)

        'on an error do nothing, hopefully the user have chosen the correct files!
        If fileErr = False Then
            ' Indexes 0 to 8 form the header. Slots 3, 5 and 8 stay Nothing and are written as
            ' blank lines. Slot 4 is filled later by processInFiles with the poems declaration.
            Dim outArray(8) As String
            lineNum = 0
            outArray(0) = "// Define the poems"
            outArray(1) = "// If there are n poems, need n new arrays inside the main one."
            outArray(2) = "// The poem titles are kept in the same arrays as the poems"

            outArray(6) = "// Add the poem lines to the array"
            outArray(7) = "// NOTE Arrays start at 0"
            Dim i As Integer
            Dim filename As String
            'process each input file
            For i = 1 To lstInFiles.Items.Count
                ' Adds one blank line before each file's poem lines.
                ReDim Preserve outArray(UBound(outArray) + 1)
                'array holding number of poems
                numPoems = numPoems + 1
                ' ListBox items start at 0 while i starts at 1, so i can be shown directly as the
                ' file count.
                filename = lstInFiles.Items(i - 1)
                ' Each input file becomes one poem, with index numPoems - 1.
                processInFiles(filename, numPoems, outArray)
                'display progresss
                Progress(filename, i)
            Next

            ' Each ReDim that has no assignment after it leaves a blank line in the output.
            ReDim Preserve outArray(UBound(outArray) + 1)
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "// Define the variables"
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "// NOTE - There are n poems, and PoemNum runs from 0 to n-1"
            ReDim Preserve outArray(UBound(outArray) + 1)
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "var count=0;"
            ReDim Preserve outArray(UBound(outArray) + 1)
            ' Str puts a leading space before non-negative numbers, and LTrim removes it. With 3
            ' poems this writes "Math.random() * 3", which floors to an index from 0 to 2, each as likely.
            outArray(UBound(outArray)) = "var poemNum=Math.floor(Math.random() * " & LTrim(Str(numPoems)) & ");"

            ReDim Preserve outArray(UBound(outArray) + 1)
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "// Write the poems to the HTML page"
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "for (count=0;count<poems[poemNum].length;count++){"
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "document.write(poems[poemNum][count] + '<br>');"
            ReDim Preserve outArray(UBound(outArray) + 1)
            outArray(UBound(outArray)) = "}"

            'create the JS file
            createJSFile(outArray)
            'create Usage file
            createUsage()
            'create a dummy HTML file
            createHTMLFile()
        End If
    End Sub

    Sub checkFileList(ByRef fileErr As Boolean)
        'Check to see if any input files are listed

        If lstInFiles.Items.Count = 0 Then
            fileErr = True
            MsgBox("No input files selected!", MsgBoxStyle.Critical, "Input Error")
        End If
    End Sub

    Sub checkOutFile(ByRef fileErr As Boolean)
        'Check to see if output file has been chosen
        If txtOutFile.Text = "" Then
            fileErr = True
            MsgBox("No output file selected!", MsgBoxStyle.Critical, "Input Error")
        End If
    End Sub

    Sub processInFiles(ByVal inFilename As String, ByRef numPoems As Integer, ByRef outArray() As String)
        'Opens the input files and processes the lines
        Dim lineCount As Integer
        Dim inFile As StreamReader
        Dim strPoems As String
        Dim strLine As String
        'set line count to 0
        lineCount = 0
        'open input file
        inFile = File.OpenText(inFilename)
        'temp create the number of poems arrays
        strPoems = Replace(Space(numPoems), " ", "new Array(),")
        ' For numPoems = 2, Space gives two blanks, which become "new Array(),new Array(),".
        ' Dropping the last character leaves "new Array(),new Array()".
        strPoems = Strings.Left(strPoems, Len(strPoems) - 1)
        ' This is rewritten for every file, so the declaration ends up matching the poem
        ' count of the last file.
        outArray(4) = "var poems = new Array(" & strPoems & ");"

        'read lines until end of file
        Do While inFile.Peek <> -1
            'process a line
            strLine = inFile.ReadLine
            'Change all quotation marks to single quotes
            strLine = Replace(strLine, """", "'")

            'Now redim the output array
            ReDim Preserve outArray(UBound(outArray) + 1)
            'rewrite the array with the list of poems
            'if line not blank
            If strLine <> "" Then
                'if quote marks present, need to mark as string
                outArray(UBound(outArray)) = "poems[" & LTrim(Str(numPoems - 1)) & "][" & LTrim(Str(lineCount)) & "]=" & _
                """" & strLine & """" & ";"
            Else
                'if blank line then write an empty string
                outArray(UBound(outArray)) = "poems[" & LTrim(Str(numPoems - 1)) & "][" & LTrim(Str(lineCount)) & "]=" & _
                """" & """" & ";"
            End If

            'line count in this file
            lineCount = lineCount + 1
            'lines in all files
            lineNum = lineNum + 1

            lblLines.Text = "Total Lines processed: " & Str(lineNum) & _
                "   Lines processed in this file: " & Str(lineCount) & _
                "   Poems processed: " & Str(numPoems)
        Loop
        inFile.Close()
    End Sub

    Sub Progress(ByVal filename As String, ByVal count As Integer)
        'Displays progress
        lblProcessed.Text = "Processing " & Str(count) & " of " & Str(lstInFiles.Items.Count) & " files."
        lblFilename.Text = "Processing " & filename
        ' For example, file 1 of 3 gives 33.33, which is stored as 33. Since count never exceeds
        ' the item count, the value stays within 0 to 100.
        ProgressBar1.Value = (count / lstInFiles.Items.Count) * 100
    End Sub

    ''' <summary>
    ''' File.CreateText replaces any existing file at this path.
    ''' </summary>
    Sub createJSFile(ByVal outArray() As String)
        'Write the output array to the file
        Dim outFile As StreamWriter
        Dim i As Integer

        'Open out file
        outFile = File.CreateText(txtOutFile.Text)
        'Write the output array to the file
        For i = 0 To UBound(outArray)
            outFile.WriteLine(outArray(i))
        Next i
        outFile.Close()

    End Sub

    Sub createUsage()
        'opens a text file that gives the Java script line to link to the created script

        Dim strOutFile As String
        Dim strFilename As String
        Dim intCount As Integer
        Dim outFile As StreamWriter

        strOutFile = txtOutFile.Text
        ' InStrRev returns 0 when the path has no directory separator. In that case the whole text
        ' is the file name, and usage.txt is created relative to the current directory.
        intCount = InStrRev(strOutFile, Path.DirectorySeparatorChar)
        strFilename = Mid$(txtOutFile.Text, intCount + 1)
        strOutFile = Strings.Left(strOutFile, intCount)
        strOutFile = strOutFile & "usage.txt"
        outFile = File.CreateText(strOutFile)
        outFile.WriteLine("In the HTML page, where you want the poems to appear put...")
        outFile.WriteLine("")
        ' The src attribute holds only the file name, so the HTML page must be in the same folder
        ' as the JS file.
        outFile.WriteLine("<script language=""JavaScript"" type=""text/javascript"" src=""" & strFilename & """" & "></script>")
        outFile.Close()

    End Sub

    Sub createHTMLFile()
        'makes a dummy HTML file
        Dim strOutFile As String
        Dim strFilename As String
        Dim intCount As Integer
        Dim outFile As StreamWriter

        strOutFile = txtOutFile.Text
        intCount = InStrRev(strOutFile, Path.DirectorySeparatorChar)
        strFilename = Mid$(txtOutFile.Text, intCount + 1)
        strOutFile = Strings.Left(strOutFile, intCount)
        strOutFile = strOutFile & "bipta.htm"
        outFile = File.CreateText(strOutFile)
        outFile.WriteLine("<html>")
        outFile.WriteLine("")
        outFile.WriteLine("<head>")
        outFile.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=utf-8"">")
        outFile.WriteLine("<title>JavaScript Test</title>")
        outFile.WriteLine("</head>")
        outFile.WriteLine("")
        outFile.WriteLine("<body>")
        outFile.WriteLine("")
        outFile.WriteLine("<script language=""JavaScript"" type=""text/javascript"" src=""" & strFilename & """" & "></script>")
        outFile.WriteLine("")
        outFile.WriteLine("</body>")
        outFile.WriteLine("")
        outFile.WriteLine("</html>")
        outFile.Close()

    End Sub

End Class
