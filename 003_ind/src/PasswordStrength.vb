''' <summary>
''' Rates password strength on two scales. SetPassword stores the text, and CheckStrength(typeCheck)
''' scores the stored value: typeCheck 0 uses a rule count mapped to PasswordScore (0 to 6), and any
''' other value uses CheckStrength2, which adds and subtracts points and clamps the total to 0 to
''' 100. The stored password is the only state, so SetPassword must be called before the typeCheck
''' overload. Both scoring functions can also be called directly with a password.
''' </summary>
Public Class PasswordStrength
    ''' <summary>
    ''' Starts empty, so the typeCheck overload called before any SetPassword scores the empty
    ''' string: Blank from one method and 0 from the other.
    ''' </summary>
    Private PreviousPassword As String = ""

    Function CheckStrength(Optional typeCheck As Integer = 0) As Integer

        If typeCheck = 0 Then

            ' Overload resolution picks the String overload because PreviousPassword is a String;
            ' its enum result widens to Integer.
            Return CheckStrength(PreviousPassword)
        Else

            Return CheckStrength2(PreviousPassword)
        End If

    End Function


    ''' <summary>
    ''' Starts at one point and adds one per rule met. Length under 4 returns early, and a
    ''' 4-character password gets no length point. For example, "Abcde1" scores 1+1+1+1+1+1 = 6
    ''' (VeryStrong). A digit matches both \d+ and [0-9], so it adds two points, and the total can
    ''' reach 9; anything above 6 is returned as VeryStrong.
    ''' </summary>
    Function CheckStrength(ByVal password As String) As PasswordScore

        Dim score As Integer = 1
        If password.Length < 1 Then
            Return PasswordScore.Blank
        End If

        If password.Length < 4 Then
            Return PasswordScore.VeryWeak
        End If

        If password.Length >= 5 Then
            score += 1
        End If

        If password.Length >= 10 Then
            score += 1
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(password, "\d+") Then
            score += 1
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(password, "[a-z]") Then
            score += 1
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(password, "[0-9]") Then
            score += 1
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(password, "[A-Z]") Then
            score += 1
        End If

        ' Inside a character class the commas are literal, so this class is . , ! @ # $ % ^ & and
        ' also matches a comma.
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[.,!,@,#,$,%,^,&]") Then
            score += 1
        End If

        ' The set is * , ? _ ~ - £ ( ), so a comma matches both symbol classes: "abcd," scores 1 +
        ' 1 (length) + 1 (lowercase) + 2 (comma) = 5, Strong.
        If System.Text.RegularExpressions.Regex.IsMatch(password, "[*,?,_,~,\-,£,(,)]") Then
            score += 1
        End If

        ' Math.Min compares against the enum's underlying value 6; the lowest reachable score here
        ' is 1, for example four spaces.
        Return CType(Math.Min(score, PasswordScore.VeryStrong), PasswordScore)

    End Function
    Sub SetPassword(pwd As String)
        If PreviousPassword <> pwd Then
            PreviousPassword = pwd
        End If

    End Sub
    Enum PasswordScore
        Blank = 0
        VeryWeak = 1
        Weak = 2
        Medium = 3
        GOOD = 4
        Strong = 5
        VeryStrong = 6
    End Enum

    Function CheckStrength2(pwd As String) As Integer

        Dim intScore As Integer = 0
        Dim strVerdict As String = ""

        ' Filled by one pass over the characters; contains_summary starts at 1 and grows by one
        ' for each letter already seen, ignoring case.
        Dim contains_summary, _
            num_upper_case,
            num_lower_case, num_digit_case, num_symbol_case, num_consec_upper, num_consec_lower, num_consec_digit As Integer
        num_upper_case = 0
        num_lower_case = 0
        num_digit_case = 0
        num_symbol_case = 0
        contains_summary = 1
        Dim repeat_chars As New Hashtable
        num_consec_upper = 0
        num_consec_lower = 0
        num_consec_digit = 0

        Dim demAlpha, demnumeric As Integer
        demAlpha = 0
        demnumeric = 0
        Dim char_distance = 0
        ' 1 is upper, 2 lower, 3 digit, and 0 follows a symbol or punctuation; a character in none
        ' of these classes, such as a space, leaves it unchanged, so "a b" still counts one
        ' consecutive lowercase pair.
        Dim previous_char_class As Integer
        char_distance = 1
        previous_char_class = 0
        Dim mainAlpha = "abcdefghijklmnopqrstuvwxyz"
        Dim mainnumeric = "01234567890"
        Dim sAlpha = 0
        Dim numeric_alpha = 0


        For Each c As Char In pwd
            If (Char.IsDigit(c)) Then
                num_digit_case += 1

                If (previous_char_class = 3) Then
                    num_consec_digit += 1
                End If

                previous_char_class = 3
            End If

            If (Char.IsUpper(c)) Then
                num_upper_case += 1
                If (previous_char_class = 1) Then
                    num_consec_upper += 1
                End If

                previous_char_class = 1
            End If

            If (Char.IsLower(c)) Then
                num_lower_case += 1
                If (previous_char_class = 2) Then
                    num_consec_lower += 1
                End If
                previous_char_class = 2
            End If

            If (Char.IsSymbol(c) OrElse Char.IsPunctuation(c)) Then
                num_symbol_case += 1
                previous_char_class = 0

            End If

            If (Char.IsLetter(c)) Then
                If (repeat_chars.Contains(Char.ToLower(c))) Then
                    contains_summary += 1
                Else
                    repeat_chars.Add(Char.ToLower(c), 0)
                End If

                ' char_distance grows for each digit or Char.IsSymbol character after the first
                ' letter, and a later letter sets (not adds) numeric_alpha to that count: "a12b"
                ' gives 2, which adds 4 to the score.
                If (char_distance > 1) Then
                    numeric_alpha = char_distance - 1

                End If


            End If


            If (num_upper_case > 0 OrElse num_lower_case > 0) Then
                If (Char.IsDigit(c) OrElse Char.IsSymbol(c)) Then
                    char_distance += 1

                End If

            End If
        Next

        ' Checks the 24 lowercase triples "abc" to "xyz", forward and reversed. Each triple counts
        ' once, however often it occurs.
        For s = 0 To 23
            Dim text As String
            Dim reversetext As String

            text = mainAlpha.Substring(s, 3)
            reversetext = StrReverse(text)
            ' Matching runs on the lowercased password, so "ABC" and "CBA" both count.
            If (pwd.ToLower().IndexOf(text) <> -1 OrElse pwd.ToLower().IndexOf(reversetext) <> -1) Then
                demAlpha += 1
                sAlpha += 1

            End If
        Next

        ' The string has eleven characters, and offsets 0 to 7 give the triples "012" to "789".
        For s = 0 To 7
            Dim text As String
            Dim reversetext As String

            text = mainnumeric.Substring(s, 3)
            reversetext = StrReverse(text)
            If (pwd.ToLower().IndexOf(text) <> -1 OrElse pwd.ToLower().IndexOf(reversetext) <> -1) Then
                demnumeric += 1
                sAlpha += 1

            End If
        Next

        ' Traced for "Abc123!": 28 for length, +12 upper, +10 lower, +12 digits, +6 symbol and +8
        ' for four conditions gives 76; then -2 for consecutive lowercase, -4 for consecutive
        ' digits, -3 for "abc" and -3 for "123" leave 64.
        intScore = 4 * pwd.Length

        '' add score on an upper case character
        If (num_upper_case > 0) Then
            intScore += (pwd.Length - num_upper_case) * 2
        End If

        If (num_lower_case > 0) Then
            intScore += (pwd.Length - num_lower_case) * 2
        End If

        intScore += num_digit_case * 4
        '' composition
        intScore += num_symbol_case * 6

        intScore += numeric_alpha * 2


        Dim num_condition As Integer
        num_condition = 0
        If (pwd.Length >= 8) Then
            num_condition += 1
        End If
        If (num_upper_case > 0) Then
            num_condition += 1
        End If

        If (num_lower_case > 0) Then
            num_condition += 1
        End If

        If (num_digit_case > 0) Then
            num_condition += 1
        End If

        If (num_symbol_case > 0) Then
            num_condition += 1
        End If

        If (num_condition > 3) Then
            intScore += num_condition * 2
        End If

        '' minus n characters, letters
        If (num_digit_case = 0 AndAlso num_symbol_case = 0) Then
            intScore -= pwd.Length
        End If

        If (num_digit_case = pwd.Length) Then
            intScore -= pwd.Length

        End If

        '' minus sum
        If (contains_summary > 1) Then
            ' The repeat penalty grows quadratically: two repeats, as in "aAa", give
            ' contains_summary 3 and cost 6.
            intScore -= contains_summary * (contains_summary - 1)

        End If


        intScore -= num_consec_upper * 2
        intScore -= num_consec_lower * 2
        intScore -= num_consec_digit * 2
        intScore -= demAlpha * 3
        intScore -= demnumeric * 3


        ' Clamped to 0 to 100 before the verdict bands, which are 20 wide; 64 falls in "Strong".
        If (intScore > 100) Then
            intScore = 100
        ElseIf (intScore < 0) Then
            intScore = 0

        End If

        If (intScore >= 0 AndAlso intScore < 20) Then
            strVerdict = "Very Weak"
        ElseIf (intScore >= 20 AndAlso intScore < 40) Then
            strVerdict = "Weak"

        ElseIf (intScore >= 40 AndAlso intScore < 60) Then
            strVerdict = "Good"

        ElseIf (intScore >= 60 AndAlso intScore < 80) Then
            strVerdict = "Strong"
        ElseIf (intScore >= 80 AndAlso intScore <= 100) Then
            strVerdict = "Very Strong"
        End If
        Return intScore
    End Function
End Class
