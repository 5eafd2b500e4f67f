''' <summary>
''' Helpers that turn values into display text and back: removing single quotes from text bound for
''' SQL, mapping month numbers to Indonesian month names and back, grouping the digits of amounts
''' with negatives shown in parentheses and undoing that, laying out a 15-character tax number, and
''' filtering keystrokes to digits. The formatting helpers catch their own exceptions, report them
''' through SHOW_ERROR and INSERT_LOG_TRACE, and return a fallback value instead of throwing.
''' </summary>
Module mdlString
    Public Function ADD_QUOTE_ON_SQL(ByVal str As String) As String
        ' Whitespace-only input returns an empty string; otherwise each single quote becomes a
        ' space, so no quote is left to close a SQL string literal.
        If str.Trim = "" Then Return ""
        Return Replace(str, "'", " ")
    End Function

    Public Function INT_TO_MONTH(ByVal bln As Integer, Optional ByVal format As String = "short") As String
        Dim month As String = ""

        ' "long" matches only in lower case, while "MMMM" matches in any case; any other format,
        ' including the default, picks the three-letter names. A number outside 1 to 12 matches no
        ' Case and returns an empty string.
        If format = "long" Or format.ToUpper = "MMMM" Then
            Select Case bln
                Case 1 : month = "Januari"
                Case 2 : month = "Februari"
                Case 3 : month = "Maret"
                Case 4 : month = "April"
                Case 5 : month = "Mei"
                Case 6 : month = "Juni"
                Case 7 : month = "Juli"
                Case 8 : month = "Agustus"
                Case 9 : month = "September"
                Case 10 : month = "Oktober"
                Case 11 : month = "November"
                Case 12 : month = "Desember"
            End Select

        Else
            Select Case bln
                Case 1 : month = "Jan"
                Case 2 : month = "Feb"
                Case 3 : month = "Mar"
                Case 4 : month = "Apr"
                Case 5 : month = "Mei"
                Case 6 : month = "Jun"
                Case 7 : month = "Jul"
                Case 8 : month = "Agu"
                Case 9 : month = "Sep"
                Case 10 : month = "Okt"
                Case 11 : month = "Nov"
                Case 12 : month = "Des"
            End Select
        End If

        Return month
    End Function

    Public Function MONTH_TO_INT(ByVal bln As String, Optional ByVal format As String = "short") As Integer
        Dim month As Integer

        ' An unmatched name leaves month at its default of 0, so callers get 0 rather than an
        ' error.
        If format = "long" Or format.ToUpper = "MMMM" Then
            Select Case bln
                Case "Januari" : month = 1
                Case "Februari" : month = 2
                Case "Maret" : month = 3
                Case "April" : month = 4
                Case "Mei" : month = 5
                Case "Juni" : month = 6
                Case "Juli" : month = 7
                Case "Agustus" : month = 8
                Case "September" : month = 9
                Case "Oktober" : month = 10
                Case "November" : month = 11
                Case "Desember" : month = 12
            End Select

        Else
            Select Case bln
                Case "Jan" : month = 1
                Case "Feb" : month = 2
                Case "Mar" : month = 3
                Case "Apr" : month = 4
                Case "Mei" : month = 5
                Case "Jun" : month = 6
                Case "Jul" : month = 7
                Case "Agu" : month = 8
                Case "Sep" : month = 9
                Case "Okt" : month = 10
                Case "Nov" : month = 11
                Case "Des" : month = 12
            End Select
        End If

        Return month
    End Function

    Public Function FORMAT_RUPIAH(ByVal str As String) As String
        Dim prefix As String = ""
        Dim suffix As String = ""

        Try
            ' The Integer 0 is converted to the string "0".
            If str = "" Then Return 0
            ' Parentheses mark a negative amount: "(1000)" keeps the inner "1000", and the
            ' parentheses are put back after formatting.
            If Mid(str, 1, 1) = "(" Then
                str = Mid(str, 2, str.Length - 2)
                prefix = "("
                suffix = ")"
            ElseIf Mid(str, 1, 1) = "-" Then
                ' Every minus sign is removed and one is put back at the front, then Mid from
                ' position 2 drops it again, so "-1500" becomes "1500" and is returned inside
                ' parentheses.
                str = "-" & Replace(str, "-", "")
                str = Mid(str, 2, str.Length)
                prefix = "("
                suffix = ")"
            End If
            If str = "0" Then Return "0"

            ' The number gets zero decimal places and digit grouping from the current culture.
            str = FormatNumber(str, 0, , , TriState.True)
            Return prefix & str & suffix
        Catch ex As Exception
            SHOW_ERROR("Failed (format_rp). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (format_rp). Message : " & ex.Message, "")
            Return "0"
        End Try
    End Function

    Public Function PENGHILANG_TITIK(ByVal str As String) As String
        Try
            ' Reverses FORMAT_RUPIAH for dot-grouped text: "(1.500)" becomes "-1.500" and then
            ' "-1500".
            If Mid(str, 1, 1) = "(" Then str = "-" & Mid(str, 2, str.Length - 2)
            Return Replace(str, ".", "")
        Catch ex As Exception
            SHOW_ERROR("Failed (group_digit). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (group_digit). Message : " & ex.Message, "")
            Return "0"
        End Try
    End Function

    Public Function FORMAT_NPWP(ByVal str As String) As String
        Try
            If str.Trim = "" Then Return ""
            Return Mid(str, 1, 2) & "." & Mid(str, 3, 3) & "." & Mid(str, 6, 3) & "." & _
            Mid(str, 9, 1) & "-" & Mid(str, 10, 3) & "." & Mid(str, 13, 3)
        Catch ex As Exception
            SHOW_ERROR("Failed (format_npwp). Message : " & ex.Message)
            INSERT_LOG_TRACE("Failed (format_npwp). Message : " & ex.Message, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Meant for a KeyPress handler: setting Handled drops the key, so only digits and Backspace
    ''' get through, plus "-" when canMin is True. The minus is accepted at any position.
    ''' </summary>
    Public Sub NUMBER_ONLY(ByVal e As KeyPressEventArgs, Optional ByVal canMin As Boolean = False)
        If canMin Then
            If Char.IsDigit(e.KeyChar) = False And e.KeyChar <> ChrW(Keys.Back) _
                    And e.KeyChar <> "-"c Then
                e.Handled = True
            End If
        Else
            If Char.IsDigit(e.KeyChar) = False And e.KeyChar <> ChrW(Keys.Back) Then
                e.Handled = True
            End If
        End If
    End Sub
End Module
