''' <summary>
''' Drives the main window's help menu items and the vote form. The help test checks that three
''' items show their pages in one and the same help window. The vote test steps through the vote
''' form's two refusals, then checks that each ticked keyword's weight rises by one.
''' </summary>
Public Class HelpAndVoteTests
    <Fact>
    Public Sub HelpItemsShowTheirPagesInOneHelpWindow()
        Using main = Shown(New RESUMERATER.MAIN_TOOL)
            Dim pages As New List(Of String)
            ' Collecting the window after each click in a set shows that it is reused: the set
            ' ends with one element, not three.
            Dim windows As New HashSet(Of Object)
            For Each item As String In {"MenuItem9_Click", "MenuItem12_Click", "MenuItem13_Click"}
                Run(main, item)
                Dim help As RESUMERATER.frmAboutUs = Field(main, "_objfrmAboutUs")
                windows.Add(help)
                ' Each page is recorded as its file name and the first line of its text.
                pages.Add(Path.GetFileName(help.AxWebBrowser1.LocationURL) & ":" & help.AxWebBrowser1.Text.Split(ControlChars.Cr)(0))
            Next
            Assert.Single(windows)
            Assert.Equal({"1.html:What is ResumeRater ?", "2.html:What Recruiting problem does it solve ?", "3.html:How does it work ?"}, pages.ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub VoteRaisesTheTickedKeywordsWeightsByOne()
        FreshDatabase()
        Dim vote = Shown(New RESUMERATER.frmpolleticks)
        Run(vote, "btnVote_Click")
        Assert.Contains("PLEASE SELECT A FUNCTION/SKILL", Messages.Single)
        vote.rdbit.Checked = True
        vote.lstIT.SelectedIndex = vote.lstIT.FindStringExact("DATABASE")
        Run(vote, "btnVote_Click")
        Assert.Contains("PLEASE TICK", Messages.Single)
        vote.chklstKeywords.SetItemChecked(vote.chklstKeywords.Items.IndexOf("SQL"), True)
        vote.chklstKeywords.SetItemChecked(vote.chklstKeywords.Items.IndexOf("BACKUP"), True)
        Run(vote, "btnVote_Click")
        Assert.Contains("THANK YOU FOR YOUR VOTE", Messages.Single)
        Assert.Empty(vote.chklstKeywords.CheckedItems)
        Dim weights = New RESUMERATER.DBFUNCTIONS().GETALLKEYWORDS_WITHWEIGHTS(103).Tables(0).Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r(0)), Function(r) CInt(r(1)))
        ' From DATABASE's starting weights, SQL goes from 4 to 5 and BACKUP from 1 to 2, while
        ' INDEXING, ORACLE and PL/SQL keep 2, 3 and 3.
        Assert.Equal({2, 2, 3, 3, 5}, {weights("BACKUP"), weights("INDEXING"), weights("ORACLE"), weights("PL/SQL"), weights("SQL")})
        vote.Close()
    End Sub
End Class
