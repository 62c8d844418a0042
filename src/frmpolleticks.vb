''' <summary>
''' Vote For Keywords: each ticked master keyword of the chosen function gains one in weight.
''' </summary>
Public Class frmpolleticks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user vote for the master keywords of one function, adding one to the weight of each
    ''' ticked keyword through DBFUNCTIONS. The functions are split between two drop-downs by id,
    ''' and the radio buttons choose which one is shown. FID holds the id of the function whose
    ''' keywords are listed, and only LoadKeywords sets it, so voting uses whatever list was loaded
    ''' last. Both drop-downs begin with a placeholder entry of id 0, which the vote handler
    ''' refuses.
    ''' </summary>
    Private objdbfunctions As New DBFUNCTIONS
    Private FID As Integer
    Friend WithEvents rdbnonit As System.Windows.Forms.RadioButton
    Friend WithEvents rdbit As System.Windows.Forms.RadioButton
    Friend WithEvents lstNONIT As System.Windows.Forms.ComboBox
    Friend WithEvents lstIT As System.Windows.Forms.ComboBox
    Friend WithEvents chklstKeywords As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnVote As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.rdbnonit = New System.Windows.Forms.RadioButton
        Me.rdbit = New System.Windows.Forms.RadioButton
        Me.lstNONIT = New System.Windows.Forms.ComboBox
        Me.lstIT = New System.Windows.Forms.ComboBox
        Me.chklstKeywords = New System.Windows.Forms.CheckedListBox
        Me.btnVote = New System.Windows.Forms.Button
        Me.rdbnonit.Location = New System.Drawing.Point(16, 16)
        Me.rdbnonit.Size = New System.Drawing.Size(96, 24)
        Me.rdbnonit.Text = "NON-IT"
        Me.rdbit.Location = New System.Drawing.Point(120, 16)
        Me.rdbit.Size = New System.Drawing.Size(96, 24)
        Me.rdbit.Text = "IT"
        Me.lstNONIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstNONIT.Location = New System.Drawing.Point(16, 48)
        Me.lstNONIT.Size = New System.Drawing.Size(240, 21)
        Me.lstNONIT.Visible = False
        Me.lstIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstIT.Location = New System.Drawing.Point(16, 48)
        Me.lstIT.Size = New System.Drawing.Size(240, 21)
        Me.lstIT.Visible = False
        Me.chklstKeywords.CheckOnClick = True
        Me.chklstKeywords.Location = New System.Drawing.Point(16, 80)
        Me.chklstKeywords.Size = New System.Drawing.Size(240, 244)
        Me.btnVote.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnVote.Location = New System.Drawing.Point(96, 336)
        Me.btnVote.Size = New System.Drawing.Size(88, 32)
        Me.btnVote.Text = "VOTE"
        Me.ClientSize = New System.Drawing.Size(272, 384)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdbnonit, Me.rdbit, Me.lstNONIT, Me.lstIT, Me.chklstKeywords, Me.btnVote})
        Me.Name = "frmpolleticks"
        Me.Text = "VOTE FOR KEYWORDS"
    End Sub

    Private Sub frmpolleticks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstNONIT.Items.Add(New MyList("[SELECT ONE]", 0))
        lstIT.Items.Add(New MyList("[SELECT ONE]", 0))
        Dim ds As DataSet = objdbfunctions.GETFUNCTIONLIST
        For Each row As DataRow In ds.Tables(0).Rows
            ' Ids below 100 go to the NON-IT list and the rest to IT. For example, id 42 lands in
            ' NON-IT and id 150 lands in IT.
            If CInt(row("FUNCTIONID")) < 100 Then
                lstNONIT.Items.Add(New MyList(CStr(row("FUNCTIONNM")), CInt(row("FUNCTIONID"))))
            Else
                lstIT.Items.Add(New MyList(CStr(row("FUNCTIONNM")), CInt(row("FUNCTIONID"))))
            End If
        Next
        ' Both lists are still hidden here, so the SelectedIndexChanged this raises loads nothing.
        ' No keywords appear until a radio button is ticked.
        lstNONIT.SelectedIndex = 0
        lstIT.SelectedIndex = 0
    End Sub

    Private Sub rdbnonit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbnonit.CheckedChanged, rdbit.CheckedChanged
        ' Switching raises this for both buttons; the keywords are loaded once, for the one ticked.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        lstNONIT.Visible = rdbnonit.Checked
        lstIT.Visible = rdbit.Checked
        LoadKeywords(If(rdbit.Checked, lstIT, lstNONIT))
    End Sub

    Private Sub lstFunction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstNONIT.SelectedIndexChanged, lstIT.SelectedIndexChanged
        ' A change in the hidden list is ignored, so only the list on show can replace FID and the
        ' keywords.
        If CType(sender, ComboBox).Visible Then LoadKeywords(CType(sender, ComboBox))
    End Sub

    Private Sub LoadKeywords(ByVal functions As ComboBox)
        chklstKeywords.Items.Clear()
        ' Choosing the placeholder sets FID to 0, and a vote then stops at the first check.
        FID = CType(functions.SelectedItem, MyList).ItemData
        Dim ds As DataSet = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
        For Each row As DataRow In ds.Tables(0).Rows
            chklstKeywords.Items.Add(CStr(row("KEYWORDNM")))
        Next
    End Sub

    Private Sub btnVote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVote.Click
        If FID = 0 Then
            MessageBox.Show("PLEASE SELECT A FUNCTION/SKILL", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If chklstKeywords.CheckedItems.Count = 0 Then
            MessageBox.Show("PLEASE TICK THE KEYWORDS YOU VOTE FOR", "NO KEYWORDS TICKED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        For Each keyword As String In chklstKeywords.CheckedItems
            ' Each ticked keyword is raised by one through its own update. The count of changed
            ' rows is not checked.
            objdbfunctions.ADD_KEYWORD_VOTE(FID, keyword)
        Next
        ' After a vote, all ticks are cleared. Clicking again then shows the no-keywords warning
        ' instead of voting twice.
        For i As Integer = 0 To chklstKeywords.Items.Count - 1
            chklstKeywords.SetItemChecked(i, False)
        Next
        MessageBox.Show("THANK YOU FOR YOUR VOTE", "VOTE SAVED", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
