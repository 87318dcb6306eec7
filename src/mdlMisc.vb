''' <summary>
''' Supplies small string, path and scaling helpers; AppPath uses strRight to check for a trailing
''' backslash, and FolderFromFileName returns a folder prefix that ends with a backslash.
''' </summary>
Module mdlMisc

    Public Function strRight(ByVal xString As String, ByVal numChars As Integer) As String
        Dim tmpStr As String
        Dim i As Integer

        i = numChars
        ' Clamps the count so asking for more characters than exist returns the whole string.
        If i > xString.Length Then i = xString.Length
        tmpStr = xString.Substring(xString.Length - i, i)

        Return tmpStr
    End Function

    Public Function FolderFromFileName(ByVal FileFullPath As String) As String

        Dim i As Integer
        i = FileFullPath.LastIndexOfAny("\")
        ' With no backslash the index is -1, so the result is empty; for C:\a\b.txt it is 5,
        ' giving C:\a\.
        i = i + 1

        FolderFromFileName = FileFullPath.Substring(0, i)

    End Function

    Public Function AlignmentToString(ByVal HorizCode As String) As String

        If HorizCode = "L" Then
            AlignmentToString = "Left"
        ElseIf HorizCode = "R" Then
            AlignmentToString = "Right"
        ElseIf HorizCode = "T" Then
            AlignmentToString = "Top"
        ElseIf HorizCode = "B" Then
            AlignmentToString = "Bottom"
        Else
            ' Any other code, lowercase included, falls back to Center.
            AlignmentToString = "Center"
        End If

    End Function

    Public Function AppPath() As String

        Dim tmpStr As String
        tmpStr = System.AppDomain.CurrentDomain.BaseDirectory
        ' Forward slashes are converted first so the trailing-separator check sees only
        ' backslashes.
        tmpStr = Replace(tmpStr, "/", "\")
        If strRight(tmpStr, 1) <> "\" Then
            tmpStr = tmpStr & "\"
        End If
        AppPath = tmpStr

    End Function

    Public Function StrLeft(ByVal StrString As String, ByVal NumChars As Integer) As String

        If NumChars >= StrString.Length Then
            StrLeft = StrString
        Else
            StrLeft = StrString.Substring(0, NumChars)
        End If

    End Function

    'This function adjust the Value argument using its initial limit values(xMin and xMax) and the new limit values (xNewMin and xNewMax)
    Public Function AdjustValueToMinMax(ByVal xValue As Integer, ByVal xMin As Integer, ByVal xMax As Integer, ByVal xNewMin As Integer, ByVal xNewMax As Integer) As Double
        Dim RatioXValue_XMinXMax As Double

        ' The / operator divides as Double, so 5 in 0..10 mapped to 100..200 gives a ratio of 0.5
        ' and a result of 150; equal xMin and xMax give Infinity or NaN.
        RatioXValue_XMinXMax = (xValue - xMin) / (xMax - xMin)

        AdjustValueToMinMax = RatioXValue_XMinXMax * (xNewMax - xNewMin) + xNewMin

    End Function

End Module
