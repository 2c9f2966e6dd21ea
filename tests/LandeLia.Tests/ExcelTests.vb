Imports System.IO
Imports Xunit

' Excel import through the OleDb stand-in: ExcelFile_Import fills dsDATASET, then frmExcelImport's
' import button copies the first two columns into dsDATATABLE. Workbooks are in TestData.
Public Class ExcelTests
    Friend Shared Function TestFile(ByVal sFILE_NAME As String) As String
        Return Path.Combine(Path.GetDirectoryName(GetType(ExcelTests).Assembly.Location), "TestData", sFILE_NAME)
    End Function

    ' The program's own path after ExcelFile_Import: the sheet bound to the grid, then the import button.
    ' dsDATATABLE starts as a table, so Nothing afterwards can only come from the import's Catch.
    Private Shared Function ImportThroughForm(Optional ByVal iDELETE_ROW As Integer = -1) As DataTable
        dsDATATABLE = New DataTable
        Using frmOBJEXCEL As New frmExcelImport
            frmOBJEXCEL.gvEXCEL.DataSource = dsDATASET.Tables(0)
            frmOBJEXCEL.Show()
            If iDELETE_ROW >= 0 Then
                frmOBJEXCEL.gvEXCEL.CurrentCell = frmOBJEXCEL.gvEXCEL.Rows(iDELETE_ROW).Cells(0)
                frmOBJEXCEL.btnDELETE_ROW.PerformClick()
            End If
            frmOBJEXCEL.btnEXCEL_IMPORT.PerformClick()
        End Using
        Return dsDATATABLE
    End Function

    <Theory>
    <InlineData("members.xls", "2003")>
    <InlineData("members.xlsx", "2007")>
    Public Sub Workbook_IsImportedIntoDataTable(ByVal sFILE_NAME As String, ByVal sFILE_VERSION As String)
        Assert.True(ExcelFile_Import(TestFile(sFILE_NAME), sFILE_VERSION))
        Dim pTABLE As DataTable = ImportThroughForm()
        Assert.Equal("010-1234-5678 김약사, 01198765432 이환자",
                     String.Join(", ", pTABLE.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1))))
    End Sub

    <Fact>
    Public Sub DeletedRow_IsLeftOut()
        Assert.True(ExcelFile_Import(TestFile("members.xlsx"), "2007"))
        Assert.Equal("01198765432", String.Join(", ", ImportThroughForm(0).Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    End Sub

    <Fact>
    Public Sub RepeatedNumber_GivesNoTable()
        Assert.True(ExcelFile_Import(TestFile("repeated.xlsx"), "2007"))
        Assert.Null(ImportThroughForm())
    End Sub

    <Fact>
    Public Sub MissingWorkbook_IsNotImported()
        Assert.False(ExcelFile_Import(TestFile("missing.xls"), "2003"))
    End Sub
End Class
