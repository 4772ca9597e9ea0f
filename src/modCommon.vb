''' <summary>
''' Shared values and helpers that the reports read; the calling program fills the tables.
''' </summary>
Public Module modCommon

    Public gstrMsg店舗未登録 As String = "店舗 未登録"
    Public gstrMsg担当者未登録 As String = "担当者 未登録"
    Public gstrMsg部門未登録 As String = "部門 未登録"
    Public gstrMsg商品未登録 As String = "商品 未登録"

    ''' <summary>
    ''' True when quantities are printed with two decimals.
    ''' </summary>
    Public gbln数量小数桁 As Boolean = False

    ''' <summary>
    ''' Transfer kind names (code in the first column, name in the second) for kind 11 and for the others.
    ''' </summary>
    Public gdtbSNAME_11 As New DataTable
    Public gdtbSNAME_12 As New DataTable

    ''' <summary>
    ''' The name of the row whose code is intCode, or "" when no row has it.
    ''' </summary>
    Public Function fncGetNM_MyTable(ByVal dtbTable As DataTable, ByVal intCode As Integer) As String
        For Each row As DataRow In dtbTable.Rows
            If CInt(row(0)) = intCode Then
                Return row(1).ToString
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The text as an Integer when it is numeric, else 0.
    ''' </summary>
    Public Function fncCheck_CInt(ByVal strValue As String) As Integer
        If IsNumeric(strValue) Then
            Return CInt(strValue)
        End If
        Return 0
    End Function

End Module
