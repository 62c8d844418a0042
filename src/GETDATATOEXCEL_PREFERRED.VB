Imports System.IO
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal

Public Class GETDATATOEXCEL_PREFERRED
    Public conn As New OleDbConnection
    Public Filename As String
    Public chkexcel As Boolean
    Public oexcel As Excel.Application
    Public obook As Excel.Workbook
    Public osheet As Excel.Worksheet
    Public R As Int32

    Public objdbfunctions As New DBFUNCTIONS

    Sub GENERATE_EXCEL(ByVal DS As DataSet, ByVal FILENAME As String, ByVal ROLE As String)
        '*****************************************************CREATES EXCEL  FILE AND SETS ITS FORMAT************************
        Try
            Try
                If File.Exists(FILENAME) = True Then
                    File.Delete(FILENAME)
                End If
            Catch ex As Exception
                MessageBox.Show("PLEASE CLOSE EXISTING EXCEL FILE", "CLOSE EXCEL FILE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
            If File.Exists(FILENAME) = False Then
                chkexcel = False
                oexcel = CreateObject("Excel.Application")
                obook = oexcel.Workbooks.Add

                oexcel.Application.DisplayAlerts = True

                Dim Sheets As Integer = oexcel.Application.Sheets.Count
                If Sheets > 1 Then
                    oexcel.Application.DisplayAlerts = False
                    Dim S As Integer = Sheets
                    While S > 1
                        oexcel.Application.Sheets(S).delete()
                        S = oexcel.Application.Sheets.Count
                    End While
                End If
                chkexcel = True
                oexcel.Visible = True
                '***************************CREATES EXCEL SHEET 1  TO FILL FORMATS AND DIMENSIONS*********************************************
                CREATE_EXCEL_SHEET(DS, ROLE)
                obook.SaveAs(FILENAME)
                osheet = Nothing
                oexcel.Application.DisplayAlerts = False
                oexcel.Application.DisplayAlerts = True
                obook = Nothing
                oexcel = Nothing
                chkexcel = False
            End If

        Catch ex As Exception
        Finally
        End Try
    End Sub
    Sub CREATE_EXCEL_SHEET(ByVal DS As DataSet, ByVal ROLE As String)
        '****************************************************************CREATES AUTO REPORT SHEET***************************************
        Console.WriteLine("Generating Auto Report")
        osheet = oexcel.Worksheets(1)  'creates first excel sheet
        osheet.Name = "Excel Charts"
        Dim PREFERENCE As ArrayList = loadPreference()
        Dim Alphabet As Integer
        Dim COL As New ArrayList

        Dim ALPHA As String
        If PREFERENCE.Count <> 0 Then
            Alphabet = 65
            Alphabet = Alphabet + 6
            For a As Integer = 0 To PREFERENCE.Count - 1 Step 1
                ALPHA = Chr(Alphabet)
                COL.Add(ALPHA)
                Alphabet = Alphabet + 1
            Next
            ALPHA = COL(COL.Count - 1).ToString.Trim
        Else
            ALPHA = "F"
        End If




        osheet.Range("A1").Font.Size = 16
        osheet.Range("A1").Font.Bold = True      'makes font bold for this heading
        osheet.Range("A1").Font.Color = RGB(0, 0, 255)    'blue
        osheet.Range("A1:" & ALPHA & "1").Merge()   'this merges the different ranges to use as heading

        osheet.Range("A2").Font.Size = 12
        osheet.Range("A2").Font.Color = RGB(255, 0, 0)      'red
        osheet.Range("A2").Font.Bold = True      'makes font bold for this heading
        osheet.Range("A2:" & ALPHA & "2").Merge()   'this merges the different ranges to use as heading
        osheet.Range("A2").Value = ROLE
        osheet.Range("A2").EntireColumn.AutoFit()

        osheet.Range("A3:" & ALPHA & "3").Font.Color = RGB(255, 255, 255)   'WHITE
        osheet.Range("A3:" & ALPHA & "3").Interior.ColorIndex = 5
        osheet.Range("A3:" & ALPHA & "3").Font.Bold = True
        osheet.Range("A3:" & ALPHA & "3").Font.Size = 10
        osheet.Range("A3").Value = "SERIAL NO." 'adds heading to the first excel sheet
        osheet.Range("A3").BorderAround()
        osheet.Range("B3").Value = "FILE NAME"    'adds heading to the first excel sheet
        osheet.Range("B3").BorderAround()
        osheet.Range("C3").Value = "RAWSCORE"    'adds heading to the first excel sheet
        osheet.Range("C3").BorderAround()
        osheet.Range("D3").Value = "EMAIL"    'adds heading to the first excel sheet
        osheet.Range("D3").BorderAround()
        osheet.Range("E3").Value = "TAG"
        osheet.Range("E3").BorderAround()
        osheet.Range("F3").Value = "COMMENTS"
        osheet.Range("F3").BorderAround()


        If PREFERENCE.Count <> 0 Then
            For x As Int16 = 0 To PREFERENCE.Count - 1 Step 1
                osheet.Range(COL(x).ToString.Trim & "3").Value = PREFERENCE(x).ToString.Trim
                osheet.Range(COL(x).ToString.Trim & "3").BorderAround()
            Next
        End If


        Dim I As Integer = 3
        Dim i1 As Integer
        For i1 = 0 To DS.Tables(0).Rows.Count - 1 Step 1
            I = I + 1

            osheet.Range("A" & I.ToString).Value = DS.Tables(0).Rows(i1).Item("SNO")
            osheet.Range("A" & I.ToString).BorderAround()
            osheet.Range("B" & I.ToString).Value = DS.Tables(0).Rows(i1).Item("FILENAME")
            osheet.Range("B" & I.ToString).BorderAround()
            osheet.Range("C" & I.ToString).Value = DS.Tables(0).Rows(i1).Item("RAWSCORE")
            osheet.Range("C" & I.ToString).BorderAround()
            osheet.Range("D" & I.ToString).Value = DS.Tables(0).Rows(i1).Item("EMAIL")
            osheet.Range("D" & I.ToString).BorderAround()
            If CBool(DS.Tables(0).Rows(i1).Item("MARK")) = True Then

                osheet.Range("E" & I.ToString).Value = "Y"
                osheet.Range("E" & I.ToString).BorderAround()

                osheet.Range("A" & I.ToString & ":" & ALPHA & I.ToString).Interior.Color = RGB(255, 255, 166)
            Else

                osheet.Range("E" & I.ToString).BorderAround()

            End If
            Dim COMMENT As String = DS.Tables(0).Rows(i1).Item("COMMENT")
            Dim allText As String = ControlChars.CrLf
            COMMENT = COMMENT.Replace(allText, ControlChars.Lf)
            osheet.Range("F" & I.ToString).Value = COMMENT.ToString.Trim
            osheet.Range("F" & I.ToString).BorderAround()


            If PREFERENCE.Count <> 0 Then
                For Y As Int16 = 0 To PREFERENCE.Count - 1 Step 1
                    osheet.Range(COL(Y).ToString.Trim & I.ToString).BorderAround()
                Next
            End If



        Next

        osheet.Range("B" & I.ToString).EntireColumn.ColumnWidth = 50


        osheet.Range("B" & I.ToString).EntireColumn.WrapText = True
        osheet.Range("F" & I.ToString).EntireColumn.ColumnWidth = 50
        osheet.Range("F" & I.ToString).EntireColumn.WrapText = True

        If PREFERENCE.Count <> 0 Then
            For Z As Int16 = 0 To PREFERENCE.Count - 1 Step 1
                osheet.Range(COL(Z).ToString.Trim & I.ToString).EntireColumn.ColumnWidth = 20
                osheet.Range(COL(Z).ToString.Trim & I.ToString).EntireColumn.WrapText = True
            Next
        End If
        osheet.Range("A" & I.ToString).EntireColumn.AutoFit()


        osheet.Range("B" & I.ToString).EntireColumn.AutoFit()

        osheet.Range("C" & I.ToString).EntireColumn.AutoFit()

        osheet.Range("D" & I.ToString).EntireColumn.AutoFit()

        osheet.Range("E" & I.ToString).EntireColumn.AutoFit()

        osheet.Range("F" & I.ToString).EntireColumn.AutoFit()

        osheet.Range("A" & I.ToString).EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("B" & I.ToString).EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("C" & I.ToString).EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("D" & I.ToString).EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("E" & I.ToString).EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("F" & I.ToString).EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter


        osheet.Range("A" & I.ToString).EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("B" & I.ToString).EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("C" & I.ToString).EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("D" & I.ToString).EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("E" & I.ToString).EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
        osheet.Range("F" & I.ToString).EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter

        If PREFERENCE.Count <> 0 Then
            For b As Int16 = 0 To PREFERENCE.Count - 1 Step 1
                osheet.Range(COL(b).ToString.Trim & "3").EntireColumn.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
                osheet.Range(COL(b).ToString.Trim & "3").EntireColumn.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            Next
        End If
    End Sub
    Private Function loadPreference() As ArrayList
        '***************************************load preferences for excel generation from the database***
        Dim DS As DataSet = objdbfunctions.SELECT_EXCEL_PREFERENCE()
        Dim PREFERENCE As New ArrayList

        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1 Step 1
            If IsDBNull(DS.Tables(0).Rows(i).Item(0)) = False Then
                PREFERENCE.Add(CStr(DS.Tables(0).Rows(i).Item(0)))
            End If
        Next
        Return PREFERENCE
    End Function
End Class
