''' <summary>
''' Word wrap; long strings are cut into lines of about 70 characters at a space character
''' </summary>
''' <remarks>This exists primarily to wrap toaster message body strings</remarks>
Friend NotInheritable Class TextWrapper

    ''' <param name="s">the string to be wrapped</param>
    Friend Shared Function WrapText(s As String) As String
        Dim quote As String = StringResolver.GetString(520704133)
        Dim crchar As String = StringResolver.GetString(520701341)

        Dim words() As String            'broken up string in words
        Dim oneWord As String            'a single word
        Dim aLine As String = String.Empty      'growing line of words
        Dim Quoted As String = String.Empty     'result

        ' Splitting on single spaces means consecutive spaces give empty words, and each one still
        ' gets a separator appended.
        words = s.Split(" "c)
        For i = 0 To words.Length - 1       'process all words
            oneWord = words(i)              'process one word
            aLine = aLine & oneWord & quote 'append to line
            ' A line is flushed only after passing 70 characters, so it can run past 70 by its
            ' last word and separator.
            If Len(aLine) > 70 Then         'if length of line > 70 characters
                Quoted = Quoted & aLine & crchar      'then add it to the result
                aLine = String.Empty               'and reset for the next line
            End If
        Next                                'next sub-string
        ' A final fragment under 8 characters joins the previous line by dropping the last two
        ' result characters; the length check keeps Substring from failing on a short result.
        If Len(aLine) < 8 AndAlso Quoted.Length >= 2 Then             'if last line is less than 8 characters
            Quoted = Quoted.Substring(0, Quoted.Length - 2)     'no line break before it
        End If
        Return Quoted + aLine                 'last line
    End Function

End Class
