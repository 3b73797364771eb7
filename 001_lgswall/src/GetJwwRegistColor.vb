''' <summary>
''' Jw_cad's screen colours, read from the registry: the DWORD values Color00 (background) to
''' Color09 (pens 1 to 9, 9 being 補助色) under HKEY_CURRENT_USER\Software\Jw_cad\Jw_win. Each is kept
''' as the hex string of its 0x00BBGGRR value, which ColorName takes apart.
''' </summary>
Public Class GetJwwRegistColor

    Public Structure udtJwwColor
        Public strColor00 As String         '背景色
        Public strColor01 As String
        Public strColor02 As String
        Public strColor03 As String
        Public strColor04 As String
        Public strColor05 As String
        Public strColor06 As String
        Public strColor07 As String
        Public strColor08 As String
        Public strColor09 As String         '補助色
    End Structure

    Public JwwColorType As udtJwwColor

    ''' <summary>
    ''' Returns True when all ten colours can be read.
    ''' </summary>
    Public Function GetColor() As Boolean
        Dim strColor(9) As String

        Try
            For i As Integer = 0 To 9
                Dim objValue As Object = Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\Jw_cad\Jw_win", "Color0" & i, Nothing)
                If objValue Is Nothing Then Return False
                strColor(i) = Hex(objValue)
            Next
        Catch ex As Exception
            Return False
        End Try

        With JwwColorType
            .strColor00 = strColor(0)
            .strColor01 = strColor(1)
            .strColor02 = strColor(2)
            .strColor03 = strColor(3)
            .strColor04 = strColor(4)
            .strColor05 = strColor(5)
            .strColor06 = strColor(6)
            .strColor07 = strColor(7)
            .strColor08 = strColor(8)
            .strColor09 = strColor(9)
        End With
        Return True
    End Function

End Class
