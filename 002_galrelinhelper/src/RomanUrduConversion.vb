Imports System.Text.RegularExpressions
''' <summary>
''' Replaces a word that exactly matches a stop word, then runs every alphabet rule over it.
''' </summary>
Public Class RomanUrduConversion
    Dim urdu_stopwords As New DataTable
    Dim Urdu_alphabets As New DataTable
    Public Sub New()
        ' Paths are relative to the working directory. A missing file gives an empty table, which
        ' leaves words unchanged.
        urdu_stopwords = LoadCsv(IO.Directory.GetCurrentDirectory() & "\DataSet\urdu-to-roman-stop-words.dat")
        Urdu_alphabets = LoadCsv(IO.Directory.GetCurrentDirectory() & "\DataSet\Urdu_alphabets_to_roman_alphabets.dat")
    End Sub
    Public Function toRoman(ByVal Urdu_string As String) As String
        Dim urduString As String = Urdu_string
        ' Split() breaks on each whitespace character and keeps empty entries, so a double space
        ' survives the join but tabs and newlines become single spaces.
        Dim words As String() = urduString.Split()

        ' List to store the romanized words
        Dim romanizedWords As New List(Of String)

        Dim romanizedText As String

        ' Loop through each word and romanize it
        For Each word As String In words
            Dim new_word As String = word
            For i = 0 To urdu_stopwords.Rows.Count - 1
                ' Only an exact whole-word match counts, and the first matching row wins.
                If urdu_stopwords.Rows(i)("urdu").ToString() = word Then
                    new_word = urdu_stopwords.Rows(i)("roman").ToString()
                    Exit For
                End If
            Next
            For i = 0 To Urdu_alphabets.Rows.Count - 1
                ' The urdu column is a regex pattern. Rules run in file order on the whole word,
                ' even after a stop-word swap, so later patterns can rewrite earlier output.
                new_word = Regex.Replace(new_word, Urdu_alphabets.Rows(i)("urdu").ToString(), Urdu_alphabets.Rows(i)("roman").ToString())
            Next
            romanizedWords.Add(new_word)
        Next

        ' Combine the romanized words back into a single string
        romanizedText = String.Join(" ", romanizedWords)
        Return romanizedText
    End Function
    ''' <summary>
    ''' A plain comma split with no quoting; the first line names the columns. Extra fields are
    ''' ignored, and a row with fewer fields than the header throws.
    ''' </summary>
    Private Function LoadCsv(ByVal filePath As String) As DataTable
        Dim csvData As New DataTable()
        If IO.File.Exists(Trim(filePath)) Then
            Using reader As New IO.StreamReader(filePath)
                ' Read the header line and create columns based on headers
                Dim headers As String() = reader.ReadLine().Split(","c)

                For Each header As String In headers
                    csvData.Columns.Add(header)
                Next

                ' Read the remaining lines and populate the DataTable
                While Not reader.EndOfStream
                    Dim csvValues As String() = reader.ReadLine().Split(","c)
                    ' Assuming the CSV has a fixed number of columns
                    Dim csvRow As DataRow = csvData.NewRow()
                    For i As Integer = 0 To headers.Length - 1
                        csvRow(i) = csvValues(i)
                    Next
                    csvData.Rows.Add(csvRow)
                End While
            End Using
        End If
        Return csvData
    End Function
End Class
