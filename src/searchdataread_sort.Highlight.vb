' Builds a highlighted copy of the one resume ticked in DataGrid2: it reads the file, loads a
' keyword list for FIDHIGH from the database, wraps each keyword found outside HTML tags in a link
' with bold red italic text, writes the result into the HIGHLIGHTEDRESUME folder and opens it in a
' browser process. DOC and RTF files are opened through Word automation and copied to the
' clipboard, and GetClipboardText returns their HTML; HTML, HTM and TXT files are processed from
' the text as read. HtmlEncodeText escapes TXT content before it is treated as HTML. TEMPSORTER
' orders the keywords longest first, so a long phrase is wrapped before any shorter keyword inside
' it is searched for.
Partial Public Class searchdataread_sort
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Read and Word errors are stored in errstr and shown at label 100; any other exception
    ''' reaches the outer Catch. Both paths enable the button again, so one run cannot start while
    ''' another is still going.
    ''' </summary>
    Private Sub btnHighlightd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHighlightd.Click
        Try
            Me.btnHighlightd.Enabled = False
            Dim errstr As String
            Dim rowcounter As Integer
            Dim count As Integer
            ' Each run first deletes output files older than 30 minutes by creation time, and
            ' creates the folder if it is missing.
            Dim pathofsource As String = DACONNECTION.apathfinder
            If System.IO.Directory.Exists(pathofsource + "\HIGHLIGHTEDRESUME") Then
                Dim RESUMEPATHS() As String = System.IO.Directory.GetFiles(pathofsource + "\HIGHLIGHTEDRESUME")

                For pathindex As Integer = 0 To UBound(RESUMEPATHS)
                    Dim FILECREATIONTIME As DateTime = System.IO.File.GetCreationTime(RESUMEPATHS(pathindex))

                    ' A file created at 10:00 is deleted by any run after 10:30; one created at
                    ' 10:15 is kept by a run at 10:40.
                    If FILECREATIONTIME.AddMinutes(30) < Now Then
                        System.IO.File.Delete(RESUMEPATHS(pathindex))
                    End If
                Next
            Else
                System.IO.Directory.CreateDirectory(pathofsource + "\HIGHLIGHTEDRESUME")
            End If
            Dim exprkeywordsbyweightage As String
            Dim EXPRkeywordsbyweightage2 As String
            Dim filename As String

            Dim index As Integer
            Dim Splitup() As String
            Dim I As Integer
            Dim arrfilename() As String

            Dim dsNonItKeywords As DataSet
            Dim newfilenm As String
            Dim wordapp As Word.Application
            Dim worddoc As Word.Document
            Dim SPLITKEYWORDS() As String
            Dim clipboardData As IDataObject
            Dim temptxt As String
            Dim bodytext As String
            Dim matchPlace As Short
            Dim pickresult As String
            Dim pickresult2 As String
            Dim bodytext2 As String
            Dim keywordList As String
            Dim tmpstr As String
            Dim category As String
            Dim FileType As String
            Dim keywordIndex As Integer
            Dim programPath As String
            Dim objstream As System.IO.StreamWriter

            Dim searhstring As String
            Dim imark As Integer
            Dim outt As String
            Dim tmpstr4 As String
            Dim Tempwcnt, TempOBJ As Integer
            Dim dsItKeywords As DataSet
            ' Counts the rows ticked in column 0 over ROWCOUNT rows. count keeps the index of the
            ' last ticked row, so with rows 2 and 5 ticked, only row 5 is processed.
            For d As Integer = 0 To ROWCOUNT - 1
                If Me.DataGrid2.Item(d, 0) = True Then
                    rowcounter = rowcounter + 1
                    count = d
                End If
            Next
            If rowcounter > 0 Then
                If Me.DataGrid2.Item(count, 0) = True Then
                    ' Column 3 of the grid holds the full path of the resume file.
                    filename = Me.DataGrid2.Item(count, 3)
                    If System.IO.File.Exists(filename) Then
                        Splitup = Nothing
                        ' FileType is the text after the last dot, upper-cased:
                        ' "C:\cv\j.smith.doc" gives "DOC". A path with no dot yields the whole
                        ' path, which matches no branch, so nothing is written.
                        Splitup = filename.Split(".")
                        index = Splitup.Length - 1
                        FileType = Splitup(index).ToUpper.Trim
                        ' Only a file whose attributes are exactly Hidden plus Archive is skipped:
                        ' no copy is written. Hidden alone, or Hidden with ReadOnly, still passes.
                        If Not System.IO.File.GetAttributes(filename) = (System.IO.FileAttributes.Hidden Or System.IO.FileAttributes.Archive) Then
                            If System.IO.File.Exists(filename) Then
                                Try

                                    Dim sri As System.IO.StreamReader = System.IO.File.OpenText(filename)
                                    If FileType = "TXT" Then
                                        ' Plain text is escaped and each line feed becomes "<br>",
                                        ' so the text keeps its line breaks once it is saved as
                                        ' HTML.
                                        bodytext = HtmlEncodeText(sri.ReadToEnd())
                                        bodytext = bodytext.Replace(Chr(10), "<br>")
                                    Else
                                        bodytext = sri.ReadToEnd()
                                    End If
                                    sri.Close()
                                Catch ex As Exception
                                    ' A read failure jumps to label 100, which shows the error.
                                    errstr = ex.Message
                                    GoTo 100
                                End Try
                            End If
                            ' bodytext2 keeps the content exactly as read. It is the text that the
                            ' HTML, HTM and TXT branch links and writes out.
                            bodytext2 = bodytext
                            ' Keywords are loaded only when there is content. With empty content
                            ' keywordList stays empty, so no linking takes place, but the copy is
                            ' still written and opened.
                            If bodytext <> "" Then


                                ' Replaces every tag, including tags that span lines, with a
                                ' space.
                                bodytext = System.Text.RegularExpressions.Regex.Replace(bodytext, "<(.|\n)*?>", " ")

                                ' Strips line feeds, tabs, carriage returns, the Chr(21)
                                ' character, asterisks and opening parentheses from the tag-free
                                ' text.
                                bodytext = System.Text.RegularExpressions.Regex.Replace(bodytext, "\n|\b|\t|\r|" & Chr(21) & "|\*|[(]|", "")

                                ' Both branches run the same lookup with FIDHIGH. The id only
                                ' decides whether category is NONIT (100 or less) or IT.
                                If FIDHIGH <= 100 Then
                                    category = "NONIT"

                                    ' The KEYWORDNM column of each returned row is appended after
                                    ' a comma, which builds a string like ",java,sql".
                                    dsNonItKeywords = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FIDHIGH)
                                    For rowcounter = 0 To dsNonItKeywords.Tables(0).Rows.Count - 1


                                        exprkeywordsbyweightage = exprkeywordsbyweightage + "," & dsNonItKeywords.Tables(0).Rows(rowcounter).Item("KEYWORDNM")

                                    Next
                                    ' Substring(1) drops the leading comma: ",java,sql" becomes
                                    ' "java,sql".
                                    exprkeywordsbyweightage = exprkeywordsbyweightage.Substring(1, exprkeywordsbyweightage.Length - 1)
                                    keywordList = exprkeywordsbyweightage
                                Else
                                    category = "IT"
                                    dsItKeywords = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FIDHIGH)
                                    For rowcounter = 0 To dsItKeywords.Tables(0).Rows.Count - 1

                                        ' Builds the same comma-joined list as the NONIT branch,
                                        ' in the second accumulator.
                                        EXPRkeywordsbyweightage2 = EXPRkeywordsbyweightage2 + "," & dsItKeywords.Tables(0).Rows(rowcounter).Item("KEYWORDNM")

                                    Next
                                    EXPRkeywordsbyweightage2 = EXPRkeywordsbyweightage2.Substring(1, EXPRkeywordsbyweightage2.Length - 1)
                                    keywordList = EXPRkeywordsbyweightage2

                                End If

                            End If
                        Else
                            ' A Hidden plus Archive file jumps to label 100 with errstr still
                            ' empty, so no message is shown and the button is enabled again.
                            GoTo 100
                        End If
                        programPath = DACONNECTION.apathfinder
                        ' Takes the last path segment and joins every dot-separated part but the
                        ' last: "C:\cv\my.cv.doc" gives "my.cv".
                        arrfilename = filename.Split(System.IO.Path.DirectorySeparatorChar)
                        newfilenm = arrfilename(arrfilename.Length - 1).ToString.Trim
                        arrfilename = Nothing
                        arrfilename = newfilenm.Split(".")
                        newfilenm = Nothing
                        For I = 0 To arrfilename.Length - 2
                            If newfilenm = Nothing Then
                                newfilenm = arrfilename(I).ToString.Trim
                            Else
                                newfilenm = newfilenm + "." + arrfilename(I).ToString.Trim
                            End If
                        Next
                        If FileType = "DOC" Or FileType = "RTF" Then

                            ' Word opens the file, selects its whole content and copies it. The
                            ' clipboard then holds an HTML rendering that keeps the document's
                            ' formatting.
                            wordapp = New Word.Application


                            Try
                                worddoc = wordapp.Documents.Open(filename)
                                wordapp.ActiveDocument.Content.Select()
                                wordapp.Selection.Range.Copy()

                                clipboardData = Clipboard.GetDataObject

                                ''''''GET CLIPBOARD TEXT CONTAINING COMPLETE RESUME TEXT WITH HTML TAGS:
                                temptxt = GetClipboardText()
                                ' The document is closed and Word quits only after the clipboard
                                ' text has been read.
                                worddoc.Close()
                                wordapp.Quit()
                                ' Every "Â" in the clipboard HTML becomes a space.
                                temptxt = temptxt.Replace("Â", " ")
                                pickresult = "<html"

                                ' Clipboard HTML begins with a header of offsets. Cutting from the
                                ' first "<html" keeps only the markup, and the length
                                ' temptxt.Length - xpos leaves off the final character: with xpos
                                ' 100 in a 500-character text, characters 100 to 499 are kept.
                                Dim xpos As Integer = InStr(1, temptxt, pickresult)
                                Dim strcut As String = Mid(temptxt, xpos, temptxt.Length - xpos)


                                temptxt = strcut
                                If keywordList <> "" Then

                                    SPLITKEYWORDS = keywordList.Split(",")
                                    ' Longest keywords come first, so "SQL SERVER" is wrapped
                                    ' before "SQL" is searched for. The word and link checks then
                                    ' keep "SQL" from being wrapped again inside it.
                                    SPLITKEYWORDS = TEMPSORTER(SPLITKEYWORDS)

                                    ' pickresult is the opening tag with an empty article address;
                                    ' pickresult2 closes the bold, italic, font and link tags in
                                    ' reverse order.
                                    pickresult = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                    pickresult2 = "</font></i></b></a>"


                                    For keywordIndex = 0 To SPLITKEYWORDS.Length - 1
                                        ' The keyword is upper-cased. InStr with
                                        ' CompareMethod.Text matches any case, and the link writes
                                        ' searhstring, so "java" in the text becomes "JAVA".
                                        searhstring = SPLITKEYWORDS(keywordIndex).ToString.ToUpper.Trim
                                        imark = 1
                                        While True

                                            ' InStr is 1-based and returns 0 when no further match
                                            ' exists, which ends the search for this keyword.
                                            TempOBJ = InStr(imark, temptxt, searhstring, CompareMethod.Text)
                                            If TempOBJ = 0 Then

                                                Exit While
                                            Else

                                                ' The text is split into tmpstr before the match,
                                                ' outt for the match and tmpstr4 after it. For
                                                ' "<b>sql</b>" and "SQL", TempOBJ is 4, tmpstr is
                                                ' "<b>", outt is "sql" and tmpstr4 is "</b>" (length
                                                ' 10 - 4 - 3 + 1 = 4).
                                                outt = temptxt.Substring(TempOBJ - 1, searhstring.Length)
                                                tmpstr = temptxt.Substring(0, TempOBJ - 1)
                                                tmpstr4 = temptxt.Substring(TempOBJ - 1 + outt.Length, temptxt.Length - TempOBJ - outt.Length + 1)
                                                matchPlace = 0

                                                ' Scans backward from the character just before the
                                                ' match. The nearest ">" gives 1, meaning the match
                                                ' is in element text; the nearest "<" gives 2,
                                                ' meaning it lies inside a tag. In "<b>sql" the
                                                ' first character checked is ">", so the result is
                                                ' 1.
                                                For Tempwcnt = 1 To TempOBJ - 1

                                                    If tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = ">" Or tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = "<" Then

                                                        If tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = ">" Then
                                                            matchPlace = 1
                                                            Exit For

                                                        ElseIf tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = "<" Then
                                                            matchPlace = 2
                                                            Exit For

                                                        End If

                                                    End If
                                                Next

                                                ' An empty prefix counts as outside any tag. A
                                                ' non-empty prefix with no bracket at all leaves
                                                ' matchPlace 0, so that match is not linked.
                                                If tmpstr.Length = 0 Then
                                                    matchPlace = 1
                                                End If
                                                If matchPlace = 1 Then
                                                    matchPlace = 0

                                                    For Tempwcnt = 0 To tmpstr4.Length - 1

                                                        ' Walks forward from the end of the match. The
                                                        ' nearest bracket must be "<", or there must be
                                                        ' none, for the match to be wrapped. Only matchPlace = 1
                                                        ' after both scans leads to a link.
                                                        If tmpstr4.Substring(Tempwcnt, 1) = ">" Or tmpstr4.Substring(Tempwcnt, 1) = "<" Then


                                                            If tmpstr4.Substring(Tempwcnt, 1) = ">" Then

                                                                matchPlace = 2
                                                                Exit For

                                                            ElseIf tmpstr4.Substring(Tempwcnt, 1) = "<" Then
                                                                matchPlace = 1
                                                                Exit For

                                                            End If

                                                        End If
                                                    Next
                                                    If tmpstr4.Length = 0 Then matchPlace = 1
                                                    ' A letter, digit or underscore beside the match
                                                    ' makes it part of a longer word, and the link's
                                                    ' closing tags after it put it inside a link
                                                    ' made already: neither is linked.
                                                    If System.Text.RegularExpressions.Regex.IsMatch(tmpstr, "\w\z") Or System.Text.RegularExpressions.Regex.IsMatch(tmpstr4, "^(\w|[^<>]*" & System.Text.RegularExpressions.Regex.Escape(pickresult2) & ")") Then matchPlace = 0
                                                    If matchPlace = 1 Then

                                                        ' The keyword is put into the address, giving an
                                                        ' address that ends in "SQL" for "SQL". The text is
                                                        ' then rebuilt around the wrapped keyword.
                                                        pickresult = pickresult.Replace("http://en.wikipedia.org/wiki/", "http://en.wikipedia.org/wiki/" + searhstring)
                                                        temptxt = tmpstr & pickresult & searhstring & pickresult2 & tmpstr4

                                                        ' The template is restored because its address
                                                        ' prefix would still match the next Replace. Without
                                                        ' this, a second match would get the new keyword put
                                                        ' in front of the old one in the same address.
                                                        pickresult = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"

                                                    End If
                                                End If


                                                ' The search goes on past the link, or past the
                                                ' match where none was made.
                                                If matchPlace = 1 Then imark = TempOBJ + pickresult.Length + outt.Length + pickresult2.Length Else imark = TempOBJ + outt.Length

                                            End If
                                        End While
                                    Next
                                End If

                                ' DOC and RTF copies are always saved with the .html extension,
                                ' because their content is the clipboard HTML.
                                newfilenm = programPath + "HIGHLIGHTEDRESUME" + System.IO.Path.DirectorySeparatorChar + newfilenm + ".html"

                                ' A copy left from an earlier run under the same name is replaced.
                                If System.IO.File.Exists(newfilenm) Then
                                    System.IO.File.Delete(newfilenm)
                                End If
                                objstream = System.IO.File.CreateText(newfilenm)
                                objstream.WriteLine(temptxt)
                                objstream.Close()
                            Catch ex As Exception
                                errstr = ex.Message
                                GoTo 100
                            End Try


                            Try
                                ' The path is quoted so that a name with spaces reaches the
                                ' browser as one argument. If the process cannot start, a "File
                                ' NOT FOUND" message is shown.
                                System.Diagnostics.Process.Start("IEXPLORE.exe", """" & newfilenm & """")
                            Catch ex As Exception

                                MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End Try

                        End If

                        ' Runs the same backward and forward tag scans on bodytext2. In this
                        ' branch pickresult2 is the opening tag and pickresult the closing tags,
                        ' the reverse of the Word branch.
                        If FileType = "HTML" Or FileType = "HTM" Or FileType = "TXT" Then
                            If keywordList <> "" Then

                                SPLITKEYWORDS = keywordList.Split(",")
                                SPLITKEYWORDS = TEMPSORTER(SPLITKEYWORDS)

                                pickresult2 = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                pickresult = "</font></i></b></a>"


                                For keywordIndex = 0 To SPLITKEYWORDS.Length - 1
                                    searhstring = SPLITKEYWORDS(keywordIndex).ToString.ToUpper.Trim
                                    imark = 1

                                    While True

                                        ' Each search starts at imark, which moves past the last
                                        ' match or link, so the loop moves forward and ends when
                                        ' InStr returns 0.
                                        TempOBJ = InStr(imark, bodytext2, searhstring, CompareMethod.Text)
                                        If TempOBJ = 0 Then

                                            Exit While
                                        Else

                                            ' Same split as in the Word branch: prefix, match and
                                            ' suffix of bodytext2.
                                            outt = bodytext2.Substring(TempOBJ - 1, searhstring.Length)
                                            tmpstr = bodytext2.Substring(0, TempOBJ - 1)
                                            tmpstr4 = bodytext2.Substring(TempOBJ - 1 + outt.Length, bodytext2.Length - TempOBJ - outt.Length + 1)
                                            matchPlace = 0

                                            ' Nearest ">" before the match gives 1, nearest "<"
                                            ' gives 2.
                                            For Tempwcnt = 1 To TempOBJ - 1

                                                If tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = ">" Or tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = "<" Then

                                                    If tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = ">" Then
                                                        matchPlace = 1
                                                        Exit For

                                                    ElseIf tmpstr.Substring(TempOBJ - 1 - Tempwcnt, 1) = "<" Then
                                                        matchPlace = 2
                                                        Exit For

                                                    End If

                                                End If
                                            Next

                                            If tmpstr.Length = 0 Then
                                                matchPlace = 1
                                            End If
                                            If matchPlace = 1 Then
                                                matchPlace = 0

                                                ' The nearest bracket after the match must be "<",
                                                ' or there must be none, for the match to be
                                                ' wrapped.
                                                For Tempwcnt = 0 To tmpstr4.Length - 1

                                                    If tmpstr4.Substring(Tempwcnt, 1) = ">" Or tmpstr4.Substring(Tempwcnt, 1) = "<" Then


                                                        If tmpstr4.Substring(Tempwcnt, 1) = ">" Then

                                                            matchPlace = 2
                                                            Exit For

                                                        ElseIf tmpstr4.Substring(Tempwcnt, 1) = "<" Then
                                                            matchPlace = 1
                                                            Exit For

                                                        End If

                                                    End If
                                                Next
                                                If tmpstr4.Length = 0 Then matchPlace = 1
                                                ' A letter, digit or underscore on either side, or
                                                ' the closing tags of an earlier link ahead of the
                                                ' match, leaves it unlinked.
                                                If System.Text.RegularExpressions.Regex.IsMatch(tmpstr, "\w\z") Or System.Text.RegularExpressions.Regex.IsMatch(tmpstr4, "^(\w|[^<>]*" & System.Text.RegularExpressions.Regex.Escape(pickresult) & ")") Then matchPlace = 0
                                                If matchPlace = 1 Then

                                                    ' The keyword is inserted into the address, and the
                                                    ' template is restored at once so the next match
                                                    ' starts from an empty address.
                                                    pickresult2 = pickresult2.Replace("http://en.wikipedia.org/wiki/", "http://en.wikipedia.org/wiki/" + searhstring)
                                                    bodytext2 = tmpstr & pickresult2 & searhstring & pickresult & tmpstr4

                                                    pickresult2 = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                                End If

                                            End If


                                            If matchPlace = 1 Then imark = TempOBJ + pickresult2.Length + outt.Length + pickresult.Length Else imark = TempOBJ + outt.Length

                                        End If
                                    End While
                                Next
                            End If
                            ' Escaped text is saved as HTML: "notes.txt" is written as
                            ' "notes.HTML" so the browser renders the links.
                            If FileType = "TXT" Then FileType = "HTML"
                            newfilenm = programPath + "HIGHLIGHTEDRESUME" + System.IO.Path.DirectorySeparatorChar + newfilenm + "." + FileType

                            If System.IO.File.Exists(newfilenm) Then
                                System.IO.File.Delete(newfilenm)
                            End If
                            objstream = System.IO.File.CreateText(newfilenm)
                            objstream.WriteLine(bodytext2)
                            objstream.Close()
                            Try
                                System.Diagnostics.Process.Start("IEXPLORE.exe", """" & newfilenm & """")
                            Catch ex As Exception

                                MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End Try

                        End If

                    Else
                        ' Shown when the path in column 3 does not exist.
                        MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                End If
            Else
                ' Shown when no row in column 0 is ticked.
                MessageBox.Show("PLEASE SELECT ONE RESUME", "RESUME NOT SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
100:        If Not errstr = "" Then
                ' Shows a read or Word error stored above. It stays empty on the normal path and
                ' on the Hidden plus Archive skip.
                MessageBox.Show(errstr)
            End If
            Me.btnHighlightd.Enabled = True


        Catch ex As Exception
            ' Any other exception also enables the button again before its message is shown.
            Me.btnHighlightd.Enabled = True
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the HTML format of the clipboard whenever RTF, HTML or plain text is present; the
    ''' three checks differ only in the format they test for. If none is present, the function
    ''' returns Nothing.
    ''' </summary>
    Function GetClipboardText() As String

        Dim clipboardData As IDataObject
        clipboardData = Clipboard.GetDataObject

        'Try to convert clipboard data intointelligent data
        With clipboardData

            If .GetDataPresent(DataFormats.Rtf) Then
                Return .GetData(DataFormats.Html)
            ElseIf .GetDataPresent(DataFormats.Html) Then
                Return .GetData(DataFormats.Html)
            ElseIf .GetDataPresent(DataFormats.Text) Then
                Return .GetData(DataFormats.Html)

            End If
        End With

    End Function

    ''' <summary>
    ''' Escapes the four characters HTML treats as special, so TXT content shows as written once it
    ''' is saved as HTML. Nothing is returned unchanged.
    ''' </summary>
    Private Function HtmlEncodeText(ByVal text As String) As String
        If text Is Nothing Then Return text
        ' "&" is replaced first so the ampersands of the entities added after it are not encoded
        ' again: "<a&b>" becomes "&lt;a&amp;b&gt;".
        Return text.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace(Chr(34), "&quot;")
    End Function

#Region "TempSorter"

    ''' <summary>
    ''' Sorts the keywords by trimmed length, longest first, by repeatedly picking and removing the
    ''' longest one. On equal lengths the earlier item wins: ["c","java","sql"] becomes
    ''' ["java","sql","c"].
    ''' </summary>
    Private Function TEMPSORTER(ByVal ARR() As String) As String()

        Dim i As Integer

        Dim x As Integer

        Dim temp As String

        Dim temp_length As Integer

        Dim index As Integer

        Dim Y As Integer

        Dim ARRList As New ArrayList

        For i = 0 To ARR.Length - 1
            ' Every keyword is trimmed, so lengths are compared without the spaces left by
            ' splitting on commas.
            ARRList.Add(ARR(i).ToString.Trim)
        Next

        Dim FinalArray As New ArrayList

        temp_length = 0

        Try

1:          For x = 0 To ARRList.Count - 1
                ' Only a strictly longer item replaces the current pick, which keeps equal-length
                ' keywords in their input order.
                temp = ARRList(x).ToString.Trim

                If Len(temp) > temp_length Then

                    temp_length = Len(temp)
                    index = x

                End If

            Next

            ' The chosen item moves to FinalArray and leaves ARRList, so each pass shortens the
            ' list by one.
            FinalArray.Add(ARRList.Item(index))
            ARRList.RemoveAt(index)

            ' Index and length are reset, so the next pass starts again from the first remaining
            ' item.
            index = 0
            temp_length = 0

            ' Jumps back to label 1 until every item has been moved.
            If Not ARRList.Count = 0 Then GoTo 1

            Dim FArr(FinalArray.Count - 1) As String

            For Y = 0 To FinalArray.Count - 1

                ' Copies the ordered items into a fixed array, trimming each one again.
                FArr.SetValue(FinalArray.Item(Y).ToString.Trim, Y)
            Next


            TEMPSORTER = FArr
        Catch ex As Exception
            ' On an exception the function returns its current value, which is Nothing because
            ' FArr has not been assigned yet.
            TEMPSORTER = TEMPSORTER
        End Try


    End Function

#End Region
End Class
