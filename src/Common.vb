' Converts text to an enum value or an integer, and falls back to a default the caller supplies
' whenever the text cannot be parsed.
Option Strict On
Option Explicit On

Public Class Common
    Public Shared Function ToEnum(Of typEnum)(ByVal strValue As String, ByVal enuDefault As typEnum) As typEnum
        Dim enuResult As typEnum = enuDefault
        Try
            enuResult = CType(System.Enum.Parse(GetType(typEnum), strValue), typEnum)
        Catch
            enuResult = enuDefault
        End Try
        Return enuResult
    End Function

    Public Shared Function ToInt(ByVal strValue As String, Optional ByVal intDefault As Integer = 0) As Integer
        Dim decValue As Decimal
        Dim intResult As Integer = intDefault
        If Decimal.TryParse(strValue, decValue) Then
            If (decValue >= Int32.MinValue) AndAlso (decValue <= Int32.MaxValue) Then
                ' CInt rounds halves to even, so "2.5" gives 2 and "3.5" gives 4.
                intResult = CInt(decValue)
            End If
        End If
        Return intResult
    End Function

End Class
