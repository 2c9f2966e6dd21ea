' Stand-in for System.Data.OleDb as ExcelFile_Import uses it with the Jet 4.0 and ACE 12.0 Excel
' providers, which Mono lacks. These global types come before System.Data.OleDb's for the caller.
' Open reads the workbook named by the connection string's data source with ExcelDataReader: each
' sheet becomes a table named like "Sheet1$", its first row giving the column names.
Imports System.Data.Common
Imports System.IO
Imports ExcelDataReader

Public Class OleDbSchemaGuid
    Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
End Class

Public Class OleDbConnection
    Private ReadOnly sFILE_NAME As String
    Friend pWORKBOOK As DataSet

    Public Sub New(ByVal sCONNECTION_STRING As String)
        sFILE_NAME = New DbConnectionStringBuilder With {.ConnectionString = sCONNECTION_STRING}("data source")
    End Sub

    Public Sub Open()
        pWORKBOOK = New DataSet
        Using pSTREAM As FileStream = File.OpenRead(sFILE_NAME), pREADER As IExcelDataReader = ExcelReaderFactory.CreateReader(pSTREAM)
            Do
                Dim pSHEET As DataTable = pWORKBOOK.Tables.Add(pREADER.Name & "$")
                If pREADER.Read() Then
                    ' A column without a heading is named F1, F2, ... by its position.
                    For i As Integer = 0 To pREADER.FieldCount - 1
                        pSHEET.Columns.Add(If(pREADER.GetValue(i)?.ToString, "F" & (i + 1)), GetType(Object))
                    Next
                    While pREADER.Read()
                        Dim oVALUES(pREADER.FieldCount - 1) As Object
                        For i As Integer = 0 To pREADER.FieldCount - 1
                            oVALUES(i) = pREADER.GetValue(i)
                        Next
                        pSHEET.Rows.Add(oVALUES)
                    End While
                End If
            Loop While pREADER.NextResult()
        End Using
    End Sub

    ' Only the Tables schema is asked for: one row per sheet, listed by name as the provider does.
    Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
        Dim pTABLES As New DataTable
        pTABLES.Columns.Add("TABLE_NAME")
        For Each pSHEET As DataTable In pWORKBOOK.Tables
            pTABLES.Rows.Add(pSHEET.TableName)
        Next
        pTABLES.DefaultView.Sort = "TABLE_NAME"
        Return pTABLES.DefaultView.ToTable
    End Function

    Public Sub Close()
        pWORKBOOK = Nothing
    End Sub
End Class

Public Class OleDbDataAdapter
    Inherits DataAdapter
    Private ReadOnly sSELECT_COMMAND As String
    Private ReadOnly pCONNECT As OleDbConnection

    Public Sub New(ByVal sSELECT_COMMAND As String, ByVal pCONNECT As OleDbConnection)
        Me.sSELECT_COMMAND = sSELECT_COMMAND
        Me.pCONNECT = pCONNECT
    End Sub

    ' Only "SELECT * FROM [Sheet1$]": the sheet between the brackets fills the table mapped from "Table".
    Public Overrides Function Fill(ByVal dataSet As DataSet) As Integer
        Dim sTABLE_NAME As String = sSELECT_COMMAND.Split("["c, "]"c)(1)
        Return Fill(dataSet, "Table", pCONNECT.pWORKBOOK.Tables(sTABLE_NAME).CreateDataReader, 0, 0)
    End Function
End Class
