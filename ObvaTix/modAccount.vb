''' <summary>
''' Scales x by 10^Factor, shifts it by a constant, truncates toward zero with Fix and scales back.
''' This gives half-up rounding, raising or truncation at Factor decimal places, with negative x
''' shifted the other way so results mirror around zero.
''' </summary>
Module modAccount
''' <summary>
''' 소숫점 첫째자리 에서 반올림
''' </summary>
Public Function RoundArith(ByVal x As Double, Optional ByVal Factor As Double = 0) As Double
    Dim Digit As Double ' 임시 변수
    If (Factor = 0) Then
        Digit = 1
    Else
        Digit = 10 ^ Factor
    End If
    ' For example, x = 1.25 with Factor 1 gives 12.5 + 0.5 = 13, so 1.3, and x = -1.5 gives -2.
    If (x < 0) Then
        RoundArith = Fix(Val(x * Digit - 0.5)) / Digit
    Else
        RoundArith = Fix(Val(x * Digit + 0.5)) / Digit
    End If
End Function

Public Function RoundRaiseArith(ByVal x As Double, Optional ByVal Factor As Double = 0) As Double
    Dim Digit As Double ' 임시 변수
    If (Factor = 0) Then
        Digit = 1
    Else
        Digit = 10 ^ Factor
    End If
    ' Adding 0.9 raises only when the scaled fraction is at least 0.1, so 2.5 gives 3 but 2.05
    ' gives 2.
    If (x < 0) Then
        RoundRaiseArith = Fix(Val(x * Digit - 0.9)) / Digit
    Else
        RoundRaiseArith = Fix(Val(x * Digit + 0.9)) / Digit
    End If
End Function

Public Function RoundDownArith(ByVal x As Double, Optional ByVal Factor As Double = 0) As Double
    Dim Digit As Double ' 임시 변수
    If (Factor = 0) Then
        Digit = 1
    Else
        Digit = 10 ^ Factor
    End If
    ' Both branches only truncate toward zero, so -2.7 gives -2.
    If (x < 0) Then
        RoundDownArith = Fix(Val(x * Digit)) / Digit
    Else
        RoundDownArith = Fix(Val(x * Digit)) / Digit
    End If
End Function
End Module
