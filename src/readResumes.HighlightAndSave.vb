' Builds a highlighted HTML copy of one chosen résumé and opens it in the browser, and also
' handles combo-box autocompletion, saving the grid's results as a named search, and storing a row
' comment. The highlight handler clears old copies from the HIGHLIGHTEDRESUME folder and takes the
' file path from the last checked grid row. It reads the file and builds a comma-separated keyword
' list, either from the database for FID or from ListBox2 when CUSTOMISE is set. DOC and RTF files
' pass through Word automation and the clipboard to get HTML, while HTML, HTM and TXT files are
' edited from their raw text; both wrap each keyword found in text outside tags in a red bold
' italic link. The save and comment handlers each copy the grid's bound DataTable, and the comment
' handler rebinds the grid to a sorted, filtered view of its changed copy.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System
Partial Public Class readResumes
    Inherits System.Windows.Forms.Form
    Private Sub btnHighlightd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHighlightd.Click
        ' FILEPATH2 is the output file, FileType is the upper-cased extension, and MSGTEXT holds
        ' an error text that the common exit shows; it stays empty when nothing failed.
        Dim FILEPATH2, FileType, category, MSGTEXT As String
        Dim lastCheckedRow As Integer
        Try
            ' The button is disabled for the whole run, and DoEvents lets the form repaint it
            ' greyed before the slow file and Word work starts. Both exits turn it back on.
            Me.btnHighlightd.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            Dim FILEPATH As String
            ' The base folder for the output. Below, it is joined to the folder name with "\", but
            ' later it is joined with no separator.
            FILEPATH = DACONNECTION.apathfinder
            Dim UD, I, drc, L, M As Integer
            Dim PHRTORET, strr, str, str1, phrstr As String
            'deleting the files which are older than half an hour in the HIGHLIGHTED directory 
            Dim FILEPATH1, BASENAME As String
            If Directory.Exists(FILEPATH & "\" & "HIGHLIGHTEDRESUME") Then
                Dim oldCopies As String()
                oldCopies = Directory.GetFiles(FILEPATH & "\" & "HIGHLIGHTEDRESUME")

                ' On an empty folder, UBound returns -1, so the loop body never runs. A copy
                ' created at 10:00 is deleted by any click after 10:30.
                For fileIndex As Integer = 0 To UBound(oldCopies)
                    Dim DT As DateTime = File.GetCreationTime(oldCopies(fileIndex))
                    If DT.AddMinutes(30) < Now Then File.Delete(oldCopies(fileIndex))
                Next
            Else
                Directory.CreateDirectory(FILEPATH & "\" & "HIGHLIGHTEDRESUME")
            End If

            ' Counts the checked rows. lastCheckedRow ends on the last checked one, and only that résumé is
            ' highlighted even when several are checked.
            Dim RCHK As Integer = 0
            ' Column 0 holds each row's check state. After the loop, lastCheckedRow is the highest
            ' checked index, and RCHK only decides whether anything was checked.
            For UD = 0 To ROWCOUNT - 1
                If DataGrid1.Item(UD, 0) = True Then
                    RCHK = RCHK + 1
                    lastCheckedRow = UD
                End If
            Next
            If RCHK > 0 Then
                If DataGrid1.Item(lastCheckedRow, 0) = True Then
                    ' Column 3 of the row holds the full path of the résumé file.
                    FILEPATH1 = DataGrid1.Item(lastCheckedRow, 3)
                    If File.Exists(FILEPATH1) Then
                        Dim strArr As String() = Nothing
                        ' The text after the last dot is the type. "C:\cv\a.b.doc" gives "DOC". A
                        ' path with no dot yields the whole path, which matches neither branch
                        ' below, so nothing is written.
                        strArr = FILEPATH1.Split(".")

                        L = strArr.Length - 1
                        FileType = strArr(L).ToUpper.Trim

                        ' The whole attribute value is compared, so only a file whose attributes
                        ' are exactly Hidden plus Archive is skipped. It goes to the common exit
                        ' without a message. A file that also has ReadOnly set passes.
                        If File.GetAttributes(FILEPATH1) <> (FileAttributes.Hidden Or FileAttributes.Archive) Then
                            If File.Exists(FILEPATH1) Then
                                Try
                                    ' Every type is read as text, DOC included, but the text read
                                    ' here is used only by the HTML/HTM/TXT branch and to decide
                                    ' whether keywords are loaded.
                                    Dim RDR As StreamReader = File.OpenText(FILEPATH1)
                                    If FileType = "TXT" Then
                                        strr = RDR.ReadToEnd
                                        ' Turning each line feed into a break tag keeps the line
                                        ' layout once the text is saved as HTML. The break tags
                                        ' also give the bracket scans below something to find.
                                        strr = strr.Replace(vbLf, "<br>")
                                    Else
                                        strr = RDR.ReadToEnd
                                    End If
                                    RDR.Close()
                                Catch ex As Exception
                                    ' A read failure jumps to the common exit, which shows the
                                    ' error and re-enables the button.
                                    MSGTEXT = ex.Message
                                    GoTo happyending
                                End Try
                            End If
                            ' PHRTORET keeps the unstripped text. The HTML/HTM/TXT branch edits
                            ' and writes it, while strr is stripped below.
                            PHRTORET = strr
                            ' For an empty file, no keywords are loaded. str stays Nothing, which
                            ' VB treats as equal to "", so no linking happens, but an output file
                            ' is still written.
                            If strr <> "" Then

                                ' Replaces every tag with a space. The lazy match across line
                                ' feeds keeps each replacement to one tag.
                                strr = Regex.Replace(strr, "<(.|\n)*?>", " ")

                                strr = Regex.Replace(strr, "\n|\b|\t|\r|\u0015|\*|[(]|", "")


                                ' Both branches load the keywords for FID the same way; only category
                                ' differs.
                                If FID <= 100 Then
                                    category = "NONIT"
                                    ' Each row's KEYWORDNM is appended after a comma, and
                                    ' Substring(1) drops the leading one. Rows "SQL" and "JAVA"
                                    ' give ",SQL,JAVA", then "SQL,JAVA". With no rows, phrstr
                                    ' stays Nothing, Substring throws, and the outer handler shows
                                    ' the error.
                                    Dim dsnonitkeyword As DataSet = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
                                    For I = 0 To dsnonitkeyword.Tables(0).Rows.Count - 1
                                        phrstr = phrstr + "," & dsnonitkeyword.Tables(0).Rows(I).Item("KEYWORDNM")
                                    Next
                                    phrstr = phrstr.Substring(1, phrstr.Length - 1)
                                    str = phrstr
                                Else
                                    category = "IT"
                                    Dim dsitkeyword As DataSet = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
                                    For I = 0 To dsitkeyword.Tables(0).Rows.Count - 1
                                        str1 = str1 + "," & dsitkeyword.Tables(0).Rows(I).Item("KEYWORDNM")
                                    Next
                                    str1 = str1.Substring(1, str1.Length - 1)
                                    str = str1
                                End If

                                ' A custom list replaces the database keywords entirely. An empty
                                ' ListBox2 leaves str as Nothing, so no keyword is linked.
                                If CUSTOMISE = True Then
                                    str = Nothing
                                    If ListBox2.Items.Count <> 0 Then
                                        ' The list box is expected to be bound to an ArrayList.
                                        ' Its items are trimmed and joined the same comma-first
                                        ' way as above.
                                        Dim arr As ArrayList = ListBox2.DataSource
                                        For drc = 0 To arr.Count - 1
                                            str = str + "," + arr(drc).ToString.Trim
                                        Next
                                        str = str.Substring(1, str.Length - 1)
                                    End If
                                End If
                            End If

                        Else
                            GoTo happyending
                        End If
                        FILEPATH = DACONNECTION.apathfinder
                        Dim STRNAME() As String
                        ' Takes the file name after the last separator, then rejoins every
                        ' dot-separated piece except the last. "C:\cv\john.smith.doc" gives
                        ' "john.smith". The Nothing check keeps a dot off the front.
                        STRNAME = FILEPATH1.Split(Path.DirectorySeparatorChar)
                        BASENAME = STRNAME(STRNAME.Length - 1).ToString.Trim
                        STRNAME = Nothing
                        STRNAME = BASENAME.Split(".")
                        BASENAME = Nothing
                        For M = 0 To STRNAME.Length - 2
                            If BASENAME = Nothing Then
                                BASENAME = BASENAME + STRNAME(M).ToString.Trim
                            Else
                                BASENAME = BASENAME + "." + STRNAME(M).ToString.Trim
                            End If
                        Next

                        If FileType = "DOC" Or FileType = "RTF" Then

                            ' Word opens the file, selects the whole content and copies it, so the
                            ' clipboard holds an HTML rendering. Word is closed before the text is
                            ' processed.
                            Dim wrd As Word.Application = New Word.ApplicationClass
                            Dim DOC As Word.Document

                            Try
                                DOC = wrd.Documents.Open(FILEPATH1)
                                wrd.ActiveDocument.Content.Select()

                                wrd.Selection.Range.Copy()
                                Dim myhead, my1, my2 As String
                                ' The text comes back in the clipboard's HTML format, with a
                                ' header in front of the markup.
                                my2 = Me.GetClipboardText

                                DOC.Close()
                                wrd.Quit()
                                my2 = my2.Replace("Â", " ")
                                'GET THE HTML CODE AND START FINDING THE WORDS '
                                myhead = "<html"
                                ' The header in front of "<html" is cut off. If my2 has 100
                                ' characters and "<html" starts at 40, Mid keeps characters 40 to
                                ' 99. If "<html" is absent, UD is 0, Mid throws, and the error is
                                ' shown through MSGTEXT.
                                UD = InStr(1, my2, myhead)
                                my1 = Mid(my2, UD, my2.Length - UD)
                                my2 = my1

                                If str <> "" Then
                                    Dim keywordArray As String() 'Declaring an array
                                    Dim linkStart, afterstring As String
                                    Dim Fstring, B_String, AftString, BeforeString As String
                                    keywordArray = str.Split(",") 'Assigning the delimiter
                                    keywordArray = TEMPSORTER(keywordArray) 'For Sorting
                                    ' The link is opened with the bare prefix. For each match, the
                                    ' keyword is inserted into the href, and the prefix is then
                                    ' restored so the next match starts clean.
                                    linkStart = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                    afterstring = "</font></i></b></a>"
                                    Dim keywordIndex, searchStart, matchStart As Integer
                                    For keywordIndex = 0 To keywordArray.Length - 1
                                        ' InStr with CompareMethod.Text ignores case, but the
                                        ' keyword is put back upper-cased. A "sql" found in the
                                        ' text is written out as "SQL" inside the link.
                                        Fstring = keywordArray(keywordIndex).ToString.ToUpper.Trim
                                        searchStart = 1
                                        Do
                                            matchStart = InStr(searchStart, my2, Fstring, CompareMethod.Text)
                                            If matchStart = 0 Then Exit Do
                                            ' BeforeString and AftString split my2 around the match. For
                                            ' "ab SQL cd" and "SQL": matchStart = 4, BeforeString = "ab ",
                                            ' AftString = " cd".
                                            B_String = my2.Substring(matchStart - 1, Fstring.Length)
                                            BeforeString = my2.Substring(0, matchStart - 1)
                                            AftString = my2.Substring(matchStart - 1 + B_String.Length, my2.Length - matchStart - B_String.Length + 1)
                                            Dim matchPlace As Short = 0

                                            ' Scans backward from the match for the nearest tag
                                            ' bracket. A ">" found first means the match sits in
                                            ' text between tags (1), and a "<" found first means
                                            ' it is inside a tag (2). With neither, matchPlace stays 0
                                            ' and the match is left unlinked.
                                            For XY As Integer = 1 To matchStart - 1
                                                ' Index matchStart - 1 - XY walks left from the last
                                                ' character of BeforeString. For "ab>SQL",
                                                ' matchStart is 4; XY = 1 reads index 2, which is
                                                ' ">", so matchPlace becomes 1.
                                                If BeforeString.Substring(matchStart - 1 - XY, 1) = ">" Or BeforeString.Substring(matchStart - 1 - XY, 1) = "<" Then
                                                    If BeforeString.Substring(matchStart - 1 - XY, 1) = ">" Then
                                                        matchPlace = 1
                                                        Exit For
                                                    ElseIf BeforeString.Substring(matchStart - 1 - XY, 1) = "<" Then
                                                        matchPlace = 2
                                                        Exit For
                                                    End If
                                                End If
                                            Next

                                            ' A match at the very first character has nothing
                                            ' before it and counts as text.
                                            If BeforeString.Length = 0 Then matchPlace = 1

                                            If matchPlace = 1 Then
                                                matchPlace = 0
                                                ' Scans forward for the nearest bracket. A "<" found
                                                ' first confirms text content (1), and a ">" found
                                                ' first means the match is inside a tag (2). A
                                                ' non-empty tail with no bracket leaves matchPlace at 0,
                                                ' so no link is made.
                                                For XY As Integer = 0 To AftString.Length - 1
                                                    ' Scans the tail from its first character. For
                                                    ' "SQL</p>", the "<" at index 0 confirms text
                                                    ' content.
                                                    If AftString.Substring(XY, 1) = ">" Or AftString.Substring(XY, 1) = "<" Then
                                                        If AftString.Substring(XY, 1) = ">" Then
                                                            matchPlace = 2
                                                            Exit For
                                                        ElseIf AftString.Substring(XY, 1) = "<" Then
                                                            matchPlace = 1
                                                            Exit For
                                                        End If
                                                    End If
                                                Next

                                                ' A match at the very end has no tail and counts as
                                                ' text.
                                                If AftString.Length = 0 Then matchPlace = 1
                                                ' A letter, digit or underscore beside the match
                                                ' makes it part of a longer word, and the link's
                                                ' closing tags after it put it inside a link made
                                                ' already: neither is linked.
                                                If Regex.IsMatch(BeforeString, "\w\z") Or Regex.IsMatch(AftString, "^(\w|[^<>]*" & Regex.Escape(afterstring) & ")") Then matchPlace = 0

                                                If matchPlace = 1 Then
                                                    linkStart = linkStart.Replace("http://en.wikipedia.org/wiki/", "http://en.wikipedia.org/wiki/" & Fstring)
                                                    ' The matched characters are replaced by the
                                                    ' upper-cased keyword inside the link. The rest of
                                                    ' my2 is kept around it.
                                                    my2 = BeforeString & linkStart & Fstring & afterstring & AftString
                                                    linkStart = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                                End If
                                            End If
                                            ' The search goes on past the link, or past the
                                            ' match where none was made.
                                            If matchPlace = 1 Then searchStart = matchStart + linkStart.Length + B_String.Length + afterstring.Length Else searchStart = matchStart + B_String.Length
                                        Loop

                                    Next
                                End If
                                ' FILEPATH is joined to the folder name directly, so the copy
                                ' lands in the folder cleaned above only when apathfinder ends
                                ' with a separator. Word input is always saved as "<name>.html",
                                ' replacing any earlier copy.
                                FILEPATH2 = FILEPATH & "HIGHLIGHTEDRESUME" & Path.DirectorySeparatorChar & BASENAME & ".html"
                                If File.Exists(FILEPATH2) Then File.Delete(FILEPATH2)
                                Dim sw As StreamWriter = File.CreateText(FILEPATH2)
                                sw.WriteLine(my2)
                                sw.Close()

                            Catch ex As Exception
                                ' Any failure while converting or writing jumps to the common
                                ' exit, which shows the error, so the browser is not started.
                                MSGTEXT = ex.Message
                                GoTo happyending
                            End Try

                            Try
                                ' The path is quoted so the browser gets it as one argument even
                                ' with spaces. Any start failure is reported as the file not being
                                ' found.
                                Process.Start("IEXPLORE.exe", """" & FILEPATH2 & """")
                            Catch EX As Exception
                                MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End Try

                        End If

                        ' Same linking rules as the Word branch, applied to the raw file text in
                        ' PHRTORET, with UD as the search start, L as the match position and M as
                        ' the scan index.
                        If FileType = "HTML" Or FileType = "HTM" Or FileType = "TXT" Then

                            If str <> "" Then
                                Dim keywordArray As String() 'Declaring an array
                                Dim linkStart, afterstring As String
                                Dim Fstring, B_String, AftString, BeforeString As String
                                keywordArray = str.Split(",") 'Assigning the delimiter
                                keywordArray = TEMPSORTER(keywordArray) 'For Sorting
                                linkStart = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                afterstring = "</font></i></b></a>"
                                For I = 0 To keywordArray.Length - 1
                                    Fstring = keywordArray(I).ToString.ToUpper.Trim
                                    UD = 1
                                    Do
                                        ' In a TXT file, a match before the first break tag has no
                                        ' bracket behind it, so it stays unlinked. A match right
                                        ' after "<br>" on a later line can be linked.
                                        L = InStr(UD, PHRTORET, Fstring, CompareMethod.Text)
                                        If L = 0 Then Exit Do
                                        B_String = PHRTORET.Substring(L - 1, Fstring.Length)
                                        BeforeString = PHRTORET.Substring(0, L - 1)
                                        AftString = PHRTORET.Substring(L - 1 + B_String.Length, PHRTORET.Length - L - B_String.Length + 1)
                                        Dim matchPlace As Short = 0

                                        For M = 1 To L - 1
                                            If BeforeString.Substring(L - 1 - M, 1) = ">" Or BeforeString.Substring(L - 1 - M, 1) = "<" Then
                                                If BeforeString.Substring(L - 1 - M, 1) = ">" Then
                                                    matchPlace = 1
                                                    Exit For
                                                ElseIf BeforeString.Substring(L - 1 - M, 1) = "<" Then
                                                    matchPlace = 2
                                                    Exit For
                                                End If
                                            End If
                                        Next

                                        If BeforeString.Length = 0 Then matchPlace = 1

                                        If matchPlace = 1 Then
                                            matchPlace = 0
                                            For M = 0 To AftString.Length - 1
                                                If AftString.Substring(M, 1) = ">" Or AftString.Substring(M, 1) = "<" Then
                                                    If AftString.Substring(M, 1) = ">" Then
                                                        matchPlace = 2
                                                        Exit For
                                                    ElseIf AftString.Substring(M, 1) = "<" Then
                                                        matchPlace = 1
                                                        Exit For
                                                    End If
                                                End If
                                            Next
                                            If AftString.Length = 0 Then matchPlace = 1
                                            If Regex.IsMatch(BeforeString, "\w\z") Or Regex.IsMatch(AftString, "^(\w|[^<>]*" & Regex.Escape(afterstring) & ")") Then matchPlace = 0
                                            If matchPlace = 1 Then
                                                linkStart = linkStart.Replace("http://en.wikipedia.org/wiki/", "http://en.wikipedia.org/wiki/" & Fstring)
                                                PHRTORET = BeforeString & linkStart & Fstring & afterstring & AftString
                                                linkStart = "<a href=" & Chr(34) & "http://en.wikipedia.org/wiki/" & Chr(34) & "target =_blank><b><i><font color=red>"
                                            End If
                                        End If
                                        ' The search restarts past the inserted link, or just past
                                        ' an unlinked match, so the same occurrence is not found
                                        ' again.
                                        If matchPlace = 1 Then UD = L + linkStart.Length + B_String.Length + afterstring.Length Else UD = L + B_String.Length
                                    Loop
                                Next
                            End If
                            ' Text output is saved with an HTML extension, so "cv.txt" becomes
                            ' "cv.HTML". HTML and HTM copies keep their upper-cased extension.
                            If FileType = "TXT" Then
                                FileType = "HTML"
                            End If


                            FILEPATH2 = FILEPATH & "HIGHLIGHTEDRESUME" & Path.DirectorySeparatorChar & BASENAME & "." & FileType

                            If File.Exists(FILEPATH2) Then File.Delete(FILEPATH2)
                            ' File.CreateText writes UTF-8 and replaces any copy that the Exists
                            ' check did not remove.
                            Dim sw As StreamWriter = File.CreateText(FILEPATH2)
                            sw.WriteLine(PHRTORET)
                            sw.Close()
                            Try
                                Process.Start("IEXPLORE.exe", """" & FILEPATH2 & """")
                            Catch EX As Exception
                                MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End Try

                        End If
                    Else
                        MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            Else
                MessageBox.Show("PLEASE SELECT ONE RESUME", "RESUME NOT SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
happyending:
            If MSGTEXT <> "" Then
                MessageBox.Show(MSGTEXT)
            End If
            Me.btnHighlightd.Enabled = True
        Catch ex As Exception
            Me.btnHighlightd.Enabled = True
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Whichever of the RTF, HTML or text formats is present, the HTML format is returned. If none
    ''' is present, the function returns Nothing, and the caller's first string call on it throws.
    ''' </summary>
    Public Function GetClipboardText() As String
        Dim dt As IDataObject = Clipboard.GetDataObject()
        If dt.GetDataPresent(DataFormats.Rtf) Then
            Return dt.GetData(DataFormats.Html)
        ElseIf dt.GetDataPresent(DataFormats.Html) Then
            Return dt.GetData(DataFormats.Html)
        ElseIf dt.GetDataPresent(DataFormats.Text) Then
            Return dt.GetData(DataFormats.Html)
        End If
        dt = Nothing
    End Function 'GetClipboardText
    ''' <summary>
    ''' Runs on KeyUp for a combo box. It finds the first item that starts with the typed text and
    ''' selects the part the user has not typed yet, so the next key press overwrites it.
    ''' </summary>
    Public Sub AutoComplete(ByVal cbo As ComboBox, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim vText As String
        Dim i As Integer

        With cbo
            Dim completed As Boolean


            ' Only autocomplete if the whole control hasnt
            ' been deleted by the user (by pressing Backspace)

            If .Text <> "" Then
                ' If they just deleted this character, 
                ' need to remove the character before it 
                ' otherwise it just renters it

                If e.KeyCode = Keys.Back Then
                    ' Setting .Text here changes what vText reads in the loop, so the match search
                    ' runs on the shortened text.
                    .Text = Mid(.Text, 1, Len(.Text) - 1)
                End If

                ' Arrow keys, Page Up, Page Down, Home and End
                ' count as movement

                If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right _
                Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down _
                Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown _
                Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
                    ' Movement keys leave the text and selection as they are.
                    Exit Sub
                End If

                Do
                    vText = .Text

                    ' Try to find what has been typed in the list
                    ' and retrieve the index of where it matches

                    i = .FindString(vText)

                    ' FindString ignores case and matches from the start of each item. With the
                    ' items JAVA and JAVASCRIPT, typing "JAVX" finds nothing, so one character is
                    ' dropped; "JAV" then matches JAVA and selects from position 3.
                    If i > -1 Then ' -1 = no match found

                        Dim vAutoText As String = .Items(i).ToString

                        ' Select the matching item

                        .SelectedIndex = i

                        ' As we lose characters we need to 
                        ' reselect the text from the control.
                        ' The selection length is handy here,
                        ' as it allows the new characters (that the 
                        ' user hasnt typed in) to be selected and
                        ' hence overwritten when the next key is 
                        ' pressed

                        .SelectionStart = vText.Length
                        ' The length is the item's full length rather than only the untyped part.
                        ' The untyped part is what ends up selected after SelectionStart.
                        .SelectionLength = vAutoText.Length

                        completed = True
                    Else
                        ' Autocomplete can fail when user presses the Delete
                        ' key, or copy and pastes using the mouse.

                        If vText.Length = 1 Or vText.Length = 0 Then

                            ' If field cleared, reset
                            .SelectedIndex = 0
                            ' Resetting to index 0 needs the list to hold at least one item.
                            .SelectionStart = 0
                            .SelectionLength = Len(.Text)
                            ' Ends the loop once one character or less is left. Without this, the
                            ' trimming below could repeat until the text is empty.
                            completed = True
                        Else

                            ' If not found, remove one character and try again
                            ' (continues until there are no characters left
                            ' OR there is a match)

                            .SelectionStart = vText.Length - 1
                            'The selected text is (also) deleted by 
                            .SelectionLength = vText.Length - 1
                            'reselecting the string to be the same text as before, 
                            'highlighted, but one letter shorter...
                            .Text = Mid(.Text, 1, Len(.Text) - 1)

                        End If
                    End If
                Loop While Not completed
            End If
        End With
    End Sub
    ''' <summary>
    ''' Both keyword combo boxes share the same autocomplete behaviour.
    ''' </summary>
    Private Sub lstNONIT_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstNONIT.KeyUp
        AutoComplete(CType(sender, ComboBox), e)
    End Sub
    Private Sub lstIT_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstIT.KeyUp
        AutoComplete(CType(sender, ComboBox), e)
    End Sub
    'TO SAVE SEARCHES
    ''' <summary>
    ''' SEARCHFLAG = 1 saves a new search under a name that must not exist yet; any other value
    ''' updates SEARCHID. Every path but a name already in use resets it to 0, so it has to be set
    ''' again before the next new save.
    ''' </summary>
    Private Sub btnSaveSearchName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchName.Click
        Dim DATE1 As String
        ' Titles are trimmed and upper-cased before the checks, so names that differ only in case
        ' or outer spaces count as the same name.
        Dim SEARCHTITLE As String = Me.txtSearchName.Text.Trim.ToUpper
        If SEARCHTITLE = "" Then
            SEARCHFLAG = 0
            MessageBox.Show("PLEASE ENTER SEARCH NAME", "SEARCH NAME EMPTY", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        ElseIf SEARCHTITLE.Length > 254 Then
            SEARCHFLAG = 0
            Me.txtSearchName.Text = ""
            MessageBox.Show("SEARCH NAME SHOULD NOT EXCEED 255 CHARACTERS.", "SEARCH NAME EXISTS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If SEARCHFLAG = 1 Then
            ' A result of 0 means no saved search has this title yet. Any other value blocks the
            ' save and leaves SEARCHFLAG at 1, so a different name can be tried.
            Dim COUNT As Integer = objdbfunctions.SEARCHNAME_SELECT_COUNT(SEARCHTITLE)

            If COUNT = 0 Then
                SEARCHFLAG = 0
                Dim DS As DataSet
                Dim DV As DataView
                ' The whole underlying table is saved, not only the rows the view shows. A copy is
                ' added because a DataTable can belong to only one DataSet.
                DV = CType(DataGrid1.DataSource, DataView)
                DS = New DataSet
                Dim DT4 As DataTable = DV.Table
                DS.Tables.Add(DT4.Copy)
                Dim DT As DateTime = Now
                Dim DATE2 As String = DT.ToString
                DATE2.Replace("#", "")
                DATE2.Replace("AM", "")
                DATE2.Replace("PM", "")
                ' The copy is serialised as DataSet XML. Then every OPEN element holding exactly
                ' true or false is removed, so that column's values are not stored.
                DATE1 = DS.GetXml()

                DATE1 = DATE1.Replace("<OPEN>false</OPEN>", "")
                DATE1 = DATE1.Replace("<OPEN>true</OPEN>", "")
                Dim DBF As New DBFUNCTIONS
                ' The last argument is True for a new search. SEARCHID is passed in both cases.
                DBF.UPDATE_SEARCHDATA(DATE1, SEARCHID, SEARCHTITLE, True)
                MessageBox.Show("SEARCH SAVED SUCCESSFULLY", "SEARCH SAVED", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.pnlSAveSearch.Visible = False
                Me.txtSearchName.Text = ""
            Else
                MessageBox.Show("YOU ALREADY HAVE ASSIGNED THIS SEARCHNAME", "SEARCH NAME EXISTS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            SEARCHFLAG = 0
            Dim DS As DataSet
            Dim DV As DataView
            DV = CType(DataGrid1.DataSource, DataView)
            DS = New DataSet
            Dim DT4 As DataTable = DV.Table
            DS.Tables.Add(DT4.Copy)
            Dim DT As DateTime = Now
            Dim DATE2 As String = DT.ToString
            DATE2.Replace("#", "")
            DATE2.Replace("AM", "")
            DATE2.Replace("PM", "")
            DATE1 = DS.GetXml()
            DATE1 = DATE1.Replace("<OPEN>false</OPEN>", "")
            DATE1 = DATE1.Replace("<OPEN>true</OPEN>", "")
            Dim DBF As New DBFUNCTIONS
            ' False marks this as an update of the search in SEARCHID, under the title now in the
            ' box.
            DBF.UPDATE_SEARCHDATA(DATE1, SEARCHID, SEARCHTITLE, False)
            MessageBox.Show("SEARCH SAVED SUCCESSFULLY", "SEARCH UPDATED", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.pnlSAveSearch.Visible = False
            ' The name box is made editable again, and it is cleared for the next save.
            Me.txtSearchName.ReadOnly = False
            Me.txtSearchName.Text = ""
            Exit Sub
        End If
    End Sub

    'COMMENTS
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim TEXTCOM As String = Me.TextBox1.Text.Trim
        ' The limit applies after trimming. Comments of 499 characters or fewer pass, and one of
        ' exactly 500 is rejected.
        If TEXTCOM.Length >= 500 Then
            MessageBox.Show("Comnet should not contain more than 500 characters", _
            "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The panel closes and the grid is enabled again even when ROWNO is out of range and
        ' nothing is stored.
        Me.pnlComments.Visible = False
        DataGrid1.Enabled = True
        Dim SNN As Integer
        ' ROWNO and COLNO are the grid row and table column chosen for the comment.
        If ROWNO < ROWCOUNT Then
            Dim DS As DataSet
            Dim FVIEW As DataView
            Dim DV As DataView = CType(Me.DataGrid1.DataSource, DataView)
            DS = New DataSet
            Dim DT5 As DataTable = DV.Table
            DS.Tables.Add(DT5.Copy)
            ' Column 1 holds SNO. The row is found by that value because grid row numbers follow
            ' the sorted, filtered view, not the table's own row order.
            SNN = DataGrid1.Item(ROWNO, 1)
            Dim J As Integer
            For J = 0 To DS.Tables(0).Rows.Count - 1
                If DS.Tables(0).Rows(J).Item("SNO") = SNN Then
                    ' Every copied row with this SNO gets the comment.
                    DS.Tables(0).Rows(J).Item(COLNO) = TEXTCOM
                End If
            Next
            ' A new view over the edited copy is sorted by RAWSCORE descending and filtered by
            ' viewflag, so the grid shows the same rows as before. After rebinding, the earlier
            ' table is no longer shown.
            FVIEW = New DataView
            FVIEW.Table = DS.Tables(0)
            FVIEW.Sort = "RAWSCORE DESC"
            FVIEW.RowFilter = viewflag
            Me.DataGrid1.DataSource = FVIEW
            SizeColumnsToContent(DataGrid1, -1)
        End If
    End Sub
End Class
