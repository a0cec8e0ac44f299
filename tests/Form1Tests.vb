Imports System.IO

''' <summary>
''' xUnit tests that drive Form1 through Driver, as a user would. Each test gets its own temporary
''' folder, made current before Form1 is shown, and Dispose closes the form and deletes that folder
''' with everything exported into it. The export tests compare either a written file or text
''' captured from standard output: a workbook made visible prints its non-empty sheets there, and
''' SaveAs writes the same text to the named file.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Main As WindowsApplication1.Form1

    Public Sub New()
        ' The exports write into the current folder.
        Directory.CreateDirectory(Folder)
        ' The form must be shown after this, so that the exports' relative file names land in
        ' Folder.
        Environment.CurrentDirectory = Folder
        Main = ShowForm1()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
        Main.Dispose()
        Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub ChoosingAMethodEnablesOnlyItsExportButton()
        Dim Buttons() As String = {"cmdExport", "cmdSysteIO", "cmdObjectPasting"}
        ' Re-evaluated at each call, listing the enabled buttons in the array's fixed order.
        Dim Enabled = Function() Buttons.Where(Function(b) Find(Of Button)(Main, b).Enabled).ToArray()
        Assert.Equal({"cmdExport"}, Enabled())
        Find(Of RadioButton)(Main, "rdoSysteIO").Checked = True
        Assert.Equal({"cmdSysteIO"}, Enabled())
        Find(Of RadioButton)(Main, "rdoObjectPasting").Checked = True
        Assert.Equal({"cmdObjectPasting"}, Enabled())
        Find(Of RadioButton)(Main, "rdOBasicMethod").Checked = True
        Assert.Equal({"cmdExport"}, Enabled())
    End Sub

    <Fact>
    Public Sub ExcelColNameTurnsColumnNumbersToLetters()
        ' Bijective base 26: 28 = 1·26 + 2 gives "AB", and 702 = 26·26 + 26 gives "ZZ".
        Assert.Equal("A", Main.ExcelColName(1))
        Assert.Equal("Z", Main.ExcelColName(26))
        Assert.Equal("AB", Main.ExcelColName(28))
        Assert.Equal("AZ", Main.ExcelColName(52))
        Assert.Equal("ZZ", Main.ExcelColName(702))
    End Sub

    <Fact>
    Public Sub SystemIOExportWritesOneLineARow()
        Find(Of RadioButton)(Main, "rdoSysteIO").Checked = True
        Click(Main, "cmdSysteIO")
        ' Where "\" is not a separator, "c:\" is not a root, so Path.Combine keeps the whole
        ' string as one file name inside Folder.
        Dim F As String = "c:\SystemIO_Exported_Data_AsOn_" & Now.ToShortDateString.Replace("/", "-") & ".xls"
        ' Here the pipe, line break and tab inside Notes all come out as spaces, and each header
        ' cell ends with a tab.
        Assert.Equal("ID" & vbTab & "Name" & vbTab & "City" & vbTab & "Quantity" & vbTab & "Price" & vbTab & "Notes" & vbTab & vbCrLf &
                     "1 | Anil Kumar | Pune | 12 | 45.5 | First order | " & vbCrLf &
                     "2 | Bina Shah | Delhi | 3 | 120.25 | Paid cash | " & vbCrLf &
                     "3 | Chetan Rao |  | 7 | 9.99 | Line one line two | " & vbCrLf &
                     "4 | Deepa | Mumbai | 0 | 0.5 | Tab here | " & vbCrLf,
                     File.ReadAllText(Path.Combine(Folder, F)))
    End Sub

    ' The shipped table as Excel shows it, under the given captions, one line a sheet row.
    Private Shared Function Sheet(ByVal Name As String, ByVal ParamArray Captions() As String) As String
        ' Row 3's Notes holds a line break, so it spans two lines; row 4's holds a tab, so it
        ' reads as a seventh column.
        Return Name & vbLf & String.Join(vbTab, Captions) & vbLf &
               "1" & vbTab & "Anil Kumar" & vbTab & "Pune" & vbTab & "12" & vbTab & "45.5" & vbTab & "First order" & vbLf &
               "2" & vbTab & "Bina Shah" & vbTab & "Delhi" & vbTab & "3" & vbTab & "120.25" & vbTab & "Paid|cash" & vbLf &
               "3" & vbTab & "Chetan Rao" & vbTab & "" & vbTab & "7" & vbTab & "9.99" & vbTab & "Line one" & vbLf & "line two" & vbLf &
               "4" & vbTab & "Deepa" & vbTab & "Mumbai" & vbTab & "0" & vbTab & "0.5" & vbTab & "Tab" & vbTab & "here" & vbLf
    End Function

    <Fact>
    Public Sub BasicMethodFillsExcelCellByCell()
        Dim Shown As New StringWriter
        Dim Out As TextWriter = Console.Out
        ' Making the workbook visible prints it to Console.Out, so the output is captured here and
        ' restored even if the click throws.
        Console.SetOut(Shown)
        Try
            Click(Main, "cmdExport")
        Finally
            Console.SetOut(Out)
        End Try
        ' Only Sheet1 appears, because sheets without cells are skipped.
        Assert.Equal(Sheet("Sheet1", "ID", "Name", "City", "Quantity", "Price", "Notes"), Shown.ToString)
    End Sub

    <Fact>
    Public Sub ObjectPastingSavesTheTableAsASheet()
        Find(Of RadioButton)(Main, "rdoObjectPasting").Checked = True
        Click(Main, "cmdObjectPasting")
        Assert.Equal(Sheet("data", "ID", "NAME", "CITY", "QUANTITY", "PRICE", "NOTES"),
                     File.ReadAllText(Path.Combine(Folder, "C:\ExportedDataUsingObjectPastingMethod.xls")))
    End Sub

    <Fact>
    Public Sub AboutOpensModallyAndOKClosesIt()
        Dim About As Form = Nothing
        ' The answer must close the modal box itself, which it does through cmdOK.
        Click(Main, "Button1",
              Sub(Box)
                  About = Box
                  Assert.Same(Main, Box.Owner)
                  ' The title is the running program's, here the tests'.
                  Assert.Equal(My.Application.Info.Title, Find(Of Label)(Box, "lblTitle").Text)
                  Find(Of Button)(Box, "cmdOK").PerformClick()
              End Sub)
        Assert.Equal("frmAbout", About.Name)
        Assert.False(About.Visible)
    End Sub
End Class
