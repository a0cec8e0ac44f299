Imports System.Data
Imports System.Data.OleDb
Public Class Form1
    Dim Cn As OleDbConnection
    Dim Ds As DataSet

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cn = New OleDbConnection
        ' The database must be at data\data.mdb under the folder of the executable. The Jet 4.0
        ' provider is only available to 32-bit processes.
        Cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\data\data.mdb;Persist Security Info=False"
        Ds = New DataSet
        Dim Da As OleDbDataAdapter
        Da = New OleDbDataAdapter("select * from data", Cn)
        ' Fill opens and closes the connection itself. The other handlers read this result as
        ' Ds.Tables(0).
        Da.Fill(Ds, "data")
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Dim myxlApp As New Excel.Application
        Dim myxWb As Excel._Workbook
        Dim MyxSht As Excel.Worksheet
        Dim count, count1, PointerR, PointerC As Integer
        ' Add Workbook
        myxWb = myxlApp.Workbooks.Add
        ' Add Sheet to Workbook
        MyxSht = myxWb.Worksheets.Item(1)
        ' Progress Bar 
        pb.Maximum = Ds.Tables(0).Rows.Count
        ' Set Pointer 
        PointerR = 1
        PointerC = 1
        ' Setting Label Caption.
        lblCount.Text = "Generating Heading."
        ' The export loops run on the UI thread without pumping messages, so labels are repainted
        ' explicitly.
        Me.Refresh()
        ' Here Generating Heading (Caption) in Row 1.
        For count = 0 To Ds.Tables(0).Columns.Count - 1
            ' Excel Cells indexes are 1-based, so the header starts at row 1, column 1.
            MyxSht.Cells(PointerR, PointerC) = Ds.Tables(0).Columns(count).Caption
            ' Heading information will shown in bold , red colour.
            MyxSht.Cells(PointerR, PointerC).Font.Bold = True
            MyxSht.Cells(PointerR, PointerC).Font.ColorIndex = 3
            ' Go to next cell
            PointerC = PointerC + 1
        Next
        ' Here Data Exporting will be start. In Row 2
        PointerR = 2
        PointerC = 1
        ' Set ProgressBar 2 Max. value to Columns count.
        pb1.Maximum = Ds.Tables(0).Columns.Count
        ' Reset Label Caption.
        lblCount.Text = "Preparing for Export Data."
        ' For each row in DataSet table.
        For count = 0 To Ds.Tables(0).Rows.Count - 1
            ' Set pb1 0
            pb1.Value = 0
            ' For each column in DaraTable Columns
            For count1 = 0 To Ds.Tables(0).Columns.Count - 1
                ' Copy Data 
                MyxSht.Cells(PointerR, PointerC) = Ds.Tables(0).Rows(count)(count1).ToString
                ' To avoide DBNull Value in Excel.
                ' Go to Next Cell
                PointerC = PointerC + 1
                ' Increment Progress bar 2 by 1.
                pb1.Value = pb1.Value + 1
            Next
            ' Here we check out of Rows Value. if reaches to 65500 value then Create new sheet and Paste Data.
            If PointerR = 65500 Then
                ' After 65500 data rows, writing moves to the second worksheet. PointerR is set to
                ' 1 here and raised to 2 below, so that sheet's data also starts on row 2.
                PointerR = 1
                MyxSht = myxlApp.Worksheets.Item(2)
            End If
            ' Set Cells Counter to First Column
            PointerC = 1
            ' Moves to the next sheet row and returns to column 1 for the next DataRow.
            PointerR = PointerR + 1
            lblCount.Text = CStr(count + 1) & " : Exported"
            lblCount.Refresh()
            ' Increment ProgressBar (Overall) by 1.
            pb.Value = pb.Value + 1
        Next
        ' Set final rest of Progress bar to 0.
        pb.Value = 0
        myxlApp.Visible = True
        ' MsgBox After Successfully Exported.
        MsgBox(Ds.Tables(0).Rows.Count & " : Records Exported. ", MsgBoxStyle.Information)
        ' Visibility of Excel Application.
        myxlApp.Visible = True
        myxlApp.Quit()
        myxlApp = Nothing
        MyxSht = Nothing
    End Sub

    Private Sub cmdSysteIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSysteIO.Click
        ' To Strore File Name with current Date.
        Dim F As String = "c:\SystemIO_Exported_Data_AsOn_" & Now.ToShortDateString.Replace("/", "-") & ".xls"
        ' The date in F has its slashes replaced because they are path separators. File.Create
        ' overwrites any file already exported on the same day.
        Dim writer As New IO.StreamWriter(IO.File.Create(F))
        Dim sLine As String = String.Empty
        Dim aRow As DataRow
        Dim strArray() As String
        Dim Cou As Integer
        Dim sHold As String
        lblCount.Text = "Generating Heading."
        Me.Refresh()
        ' First Add Column Caption.
        For Cou = 0 To Ds.Tables(0).Columns.Count - 1
            ' Count add and \t will insert a distance of 5 character.
            sLine = sLine & Ds.Tables(0).Columns(Cou).Caption & vbTab
        Next
        ' Check All replace added.
        sLine = sLine & vbCrLf
        ' Write Content to Log
        writer.Write(sLine)
        writer.Flush()
        pb.Maximum = Ds.Tables(0).Columns.Count
        For Each aRow In Ds.Tables(0).Rows
            sLine = ""
            For Cou = 0 To Ds.Tables(0).Columns.Count - 1
                ' Each value is split on spaces and rejoined with a trailing space. CR, LF, tab
                ' and "|" become spaces so a value cannot end the line or fake the pipe column
                ' separator. For example, "a|b" is written as "a b | ".
                sHold = ""
                ' Add Columns from One by One.
                strArray = aRow(Cou).ToString.Split(" ")
                ' The strArray() function will split and eliminat all space 
                ' and create an Array. Then
                For iLoop = 0 To strArray.Length - 1
                    ' It will be available in quotes.
                    ' Using strArray we can eliminate unwated elements.
                    ' Here i replace the elements with space " " and strArray function will 
                    ' remove all spaces and create an array.
                    Dim Holdstr As String
                    ' Here i add the holdstr to remove all other characters and constant.
                    Holdstr = strArray(iLoop).Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ").Replace("|", " ")
                    ' And finaly add to little to sHold.
                    sHold = sHold & Holdstr & " "
                Next
                ' In last call next column. Columns are separated by | Pipe.
                sLine = sLine & sHold & "| "
                pb.Value = pb.Value + 1
            Next
            ' One CRLF ends each table row, so the file holds one line per DataRow after the
            ' tab-separated header line.
            sLine = sLine & vbCrLf
            ' Write the returned string physically to file.
            writer.Write(sLine)
            writer.Flush()
            pb.Value = 0
        Next
        ' And close the writer.
        writer.Close()
        pb.Value = 0
        MsgBox("Data Exported Successfully.")
    End Sub

    ''' <summary>
    ''' This handler is shared by all three radio buttons and leaves exactly one export button
    ''' enabled. It matches the designer's start state, where the basic method is checked.
    ''' </summary>
    Private Sub rdOBasicMethod_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoObjectPasting.CheckedChanged, rdOBasicMethod.CheckedChanged, rdoSysteIO.CheckedChanged
        ' Set Enabled and disabled to perticular radio button click.
        If rdOBasicMethod.Checked Then
            cmdSysteIO.Enabled = False
            cmdExport.Enabled = True
            cmdObjectPasting.Enabled = False
        ElseIf rdoObjectPasting.Checked Then
            cmdSysteIO.Enabled = False
            cmdExport.Enabled = False
            cmdObjectPasting.Enabled = True
        ElseIf rdoSysteIO.Checked Then
            cmdSysteIO.Enabled = True
            cmdExport.Enabled = False
            cmdObjectPasting.Enabled = False
        End If
    End Sub

    Private Sub cmdObjectPasting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObjectPasting.Click
        ' This above check will check out if there are more than 3 data table or not.
        If Ds.Tables.Count > 3 Then
            ' Each table goes to Worksheets(iWorkSheet) of a newly added workbook and no sheets
            ' are added, so the number of tables is capped here.
            MsgBox("There Are More than 3 data table. Data can not be exported.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim tbl As DataTable
        Dim iLoop, jLoop As Integer
        Dim sRange As String
        Dim objXLApp, objXLWb, objXLWks As Object
        Dim iWorkSheet As Integer
        Dim sfinal As String
        Dim objPaste(,) As Object
        ' To Create an Instance of Excel Application.

        objXLApp = CreateObject("Excel.Application")
        ' Create WorkBook
        objXLWb = objXLApp.workbooks.add
        ' Worksheets is an Collection which have all the workSheet. Get one by one.

        For Each tbl In Ds.Tables
            ' Initialize to Redim to rows and coumns.
            ReDim objPaste(tbl.Rows.Count, tbl.Columns.Count - 1)
            ' First Add Column Name to row 0 of array and subsequesnt data
            ' Set Lable Text
            lblCount.Text = "Copying Columns Name."
            Me.Refresh()
            ' Progress Bar Maximum value to Column Count
            pb1.Maximum = tbl.Columns.Count + 1
            ' Set Progress Bar 0.
            pb1.Value = 0
            ' The headers in this method are ColumnName in upper case, while the other two methods
            ' use Caption.
            For iLoop = 0 To tbl.Columns.Count - 1
                ' Add Columns from One by One.
                objPaste(0, iLoop) = tbl.Columns(iLoop).ColumnName.ToUpper
                ' Increment Copying data one by one. 
                pb1.Value = pb1.Value + 1
            Next
            lblCount.Text = "Copying Data"
            Me.Refresh()
            ' Set Progress Bar 0.
            pb1.Value = 0
            ' pb counts the rows of one column and is reset after each column. pb1 counts the
            ' columns.
            pb.Maximum = tbl.Rows.Count + 1
            pb.Value = 0
            For iLoop = 0 To tbl.Columns.Count - 1
                For jLoop = 0 To tbl.Rows.Count - 1
                    ' Data rows are shifted down by one because row 0 of objPaste holds the
                    ' headers. That gives the array Rows.Count + 1 rows, matching the
                    ' A1:{letters}{Rows.Count + 1} range pasted below. For example, 3 columns and
                    ' 100 rows give "A1:C101".
                    objPaste(jLoop + 1, iLoop) = tbl.Rows(jLoop).ItemArray(iLoop)
                    ' Increment count one by one. 
                    pb.Value = pb.Value + 1
                Next
                ' Set count so coming coloumn will be start at 0.
                pb.Value = 0
                ' Progress bar +1
                pb1.Value = pb1.Value + 1
            Next
            ' Set Progress bar to 0.
            pb.Value = 0
            pb1.Value = 0
            lblCount.Text = ""
            Me.Refresh()
            ' Get last worksheet and paste the data.
            ' Here ExcelColName() function will be used. We will pass ColumnCount and it will 
            ' return last exporting columns.
            sfinal = ExcelColName(tbl.Columns.Count)
            ' Increment count
            iWorkSheet = iWorkSheet + 1
            ' To Get a particular worksheet you have to supply number rather than name. Using itetor worksheet
            ' number will be increment. This first time 1.
            objXLWks = objXLWb.Worksheets(iWorkSheet)
            ' Set the datatable Name (Sheet Name) to Exported Excel sheet Name.
            objXLWks.name = tbl.TableName
            ' Set Exporting Range.
            ' It con be dynamic. It may be A1:E5000 and what ever your number of record and number of columns.
            ' As excel range value you have to specify start and end cell. To strore them we are using single string.
            ' Start cell will remain fixed so we created dynamic things i.e. last cell to export.
            ' Start Cell "A1"
            ' Column name came from ExcelColName(Columns Count) : Function will be used to accept columncount and return with column name in alphabetic way.
            ' Start Exporton 1st row so, + 1 and data rows we got from DataTable.
            sRange = String.Format("A1:{0}{1}", sfinal, tbl.Rows.Count + 1)
            ' Set Excel Ranage Data.
            objXLWks.Range(sRange).Value2 = objPaste
            ' Drops this sheet's reference before the next table is assigned to the following
            ' sheet.
            objXLWks = Nothing
        Next
        ' Save and close book worksheets.
        ' hold field for application close

        objXLWb.SaveAs("C:\ExportedDataUsingObjectPastingMethod.xls")
        ' Close(True) runs after SaveAs, so the workbook is stored under the name given there.
        objXLWb.Close(True)
        objXLWb = Nothing
        objXLApp.Quit()
        ' Release memory
        objXLApp = Nothing
        ' Collecting after the references are set to Nothing lets the COM wrappers be released so
        ' Excel can exit.
        GC.Collect()
        MsgBox("Exported Successfully.", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Maps a 1-based column number to its Excel letters, so 1 gives "A", 26 gives "Z" and 28 gives
    ''' "AB". Only two letters are ever built, so results are correct up to column 702 ("ZZ").
    ''' </summary>
    Public Function ExcelColName(ByVal Col As Integer) As String
        Dim Mc, Sc As Short
        ' Here we check coluumn range and it should be between 0 / 256
        If Col < 0 And Col > 256 Then
            MsgBox("Invalid Argument", MsgBoxStyle.Critical)
            Return Nothing
        End If
        ' To maintain Alphabet wise column 1 = A and 26 = Z 
        ' we check column count if it is less than 26 then work with it.
        If Col <= 26 Then
            ExcelColName = Chr(Col + 64)
        Else
            ' Other wise proceed to reaming values
            ' Script for handling columns others than 'A-Z'
            Mc = Col Mod 26
            Sc = Int(Col / 26)
            ' A multiple of 26 borrows one from the first letter, so 52 gives "AZ" rather than a
            ' character below "A".
            If Mc = 0 Then Mc = 26 : Sc = Sc - 1
            ExcelColName = Chr(Sc + 64) & Chr(Mc + 64)
        End If
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shown modally with this form as owner.
        frmAbout.ShowDialog(Me)
    End Sub
End Class
