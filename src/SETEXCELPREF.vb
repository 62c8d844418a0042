' Maintains a list of preferred Excel column headings through the DBFUNCTIONS data layer and shows
' them in ListBox1. On load, and again after each add or delete, loadPreference reads the stored
' headings and rebinds the list. Adding validates the typed heading, asks for confirmation,
' normalises the text and reacts to the status code the insert returns. Deleting removes every
' selected heading after a single confirmation.
Option Strict Off
Option Explicit On
Public Class SETEXCELPREF

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' A single data-access instance is shared by the load, add and delete paths for the life of
    ''' the form.
    ''' </summary>
    Dim objdbfunctions As New DBFUNCTIONS

    Private Sub SETEXCELPREF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call loadPreference()
    End Sub
    Private Sub loadPreference()
        Dim ds As DataSet = objdbfunctions.SELECT_EXCEL_PREFERENCE
        Dim listarry As New ArrayList
        Dim i As Integer
        ' Rows whose first column is DBNull are skipped, so the list holds only real headings as
        ' strings.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            If Not IsDBNull(ds.Tables(0).Rows(i).Item(0)) Then
                listarry.Add(CStr(ds.Tables(0).Rows(i).Item(0)))
            End If

        Next
        ' Assigning a newly built ArrayList as the DataSource replaces whatever the list showed
        ' before, which is how later reloads refresh the display.
        ListBox1.DataSource = listarry
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The "=" check runs first, on trimmed text, so such input is rejected before the length
        ' and empty checks.
        If InStr(txtParameter.Text.Trim(), "=") <> 0 Then
            MessageBox.Show("Plese dont use ""="" sign in column heading", "Restricted Character", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The length test uses the untrimmed text, so 49 characters are accepted and 50 are
        ' refused.
        If txtParameter.Text.Length < 50 Then
            If Not txtParameter.Text = "" Then
                Dim r As DialogResult
                r = MessageBox.Show("Are you sure, you want to add the column in excel?", "CONFIRMATION", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If r = Windows.Forms.DialogResult.Yes Then
                    Dim s2 As String
                    ' The heading is stored in upper case and trimmed, with each single quote
                    ' doubled, so O'NEIL is sent as O''NEIL.
                    s2 = txtParameter.Text.ToUpper().Trim()
                    s2 = s2.Replace("'", "''")
                    Dim intStatus As Integer
                    intStatus = objdbfunctions.INSERT_INTO_EXCEL_PREFERENCE(s2)
                    ' Status 100 shows a warning and keeps the typed text for editing, while
                    ' status 200 shows the limit message and clears it.
                    If intStatus = 100 Then
                        MessageBox.Show("PLEASE TYPE A NON EXISTENT PREFERRED COLUMN IN THE EXCEL", "MISSING PARAMETER", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    ElseIf intStatus = 200 Then
                        MessageBox.Show("MAXIMUM COLUMNS ARE RESTRICTED TO 5", "MISSING PARAMETER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtParameter.Text = ""
                    Else
                        ' Any other nonzero status clears the box and reloads the list, but a
                        ' status of 0 changes nothing on screen.
                        If Not intStatus = 0 Then
                            txtParameter.Text = ""
                            loadPreference()
                        End If
                    End If
                End If
            Else
                MessageBox.Show("PLEASE TYPE A PREFERRED COLUMN IN THE EXCEL", "MISSING PARAMETER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show("PLEASE RESTRICT LENGTH TO 50", "LONG PARAMETER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If ListBox1.SelectedItems.Count <= 0 Then
            MessageBox.Show("Please Select column.", "SELECT COLUMN", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim r As DialogResult
            ' The answer is asked once, before the loop, and applies to every selected heading.
            r = MessageBox.Show("Are you sure, you want to delete the column in excel?", "CONFIRMATION", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Dim columnNo As Integer
            For columnNo = 0 To ListBox1.SelectedItems.Count - 1
                If Not ListBox1.SelectedItems(columnNo) = "" Then
                    Dim sDate As String
                    sDate = ListBox1.SelectedItems(columnNo).ToString().Trim()
                    If Not sDate = "" Then
                        If r = Windows.Forms.DialogResult.Yes Then
                            objdbfunctions.DELETE_EXCEL_PREFERENCE(sDate)
                        End If
                    Else
                        MessageBox.Show("PLEASE SELECT COLUMN IN THE EXCEL TO DELETE", "MISSING PARAMETER", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            Next
            ' The list is reloaded whether or not the user confirmed.
            loadPreference()
        End If
    End Sub
End Class
