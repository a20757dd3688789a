''' <summary>
''' Complex arithmetic on a + bj and c + dj: functions give the real and imaginary parts of a
''' product or quotient, and the angle of a + bj.
''' </summary>
Module 複素数

    Public Function ImPRO(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
        ImPRO = a * c - b * d        'ImPRO=A*C-B*D
    End Function
    Public Function ImPROj(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
        ImPROj = a * d + b * c    'ImPRO=A*D+B*C　虚部の積
    End Function
    Public Function ImDIV(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
        ImDIV = ((a * c + b * d) / (c ^ 2 + d ^ 2))    'ImDIV=(A*C+B*D)/(C^2+D^2)
    End Function
    Public Function ImDIVj(ByRef a As Single, ByRef b As Single, ByRef c As Single, ByRef d As Single) As Single
        ImDIVj = ((b * c - a * d) / (c ^ 2 + d ^ 2)) 'ImDIVj=(B*C-A*D)/(C^2+D^2)
    End Function
    Public Function ImARG(ByRef a As Single, ByRef b As Single) As Single
        ' Adding 1.0E-20 avoids division by zero at a = 0. A true comparison is -1, so a negative
        ' a adds pi, or subtracts it when b is negative: a = -1 and b = 1 give -pi/4 + pi = 3pi/4.
        ImARG = Math.Atan(b / (a + 1.0E-20)) - (a < 0) * pi * ((b < 0) * 2 + 1)
    End Function
    Public Function ImAtn(ByRef b As Single, ByRef a As Single) As Single
        ImAtn = Math.Atan(b / (a + 1.0E-20)) - (a < 0) * pi  'ImAtn=Atn(B/(A+1.0E-20))-(A<0)*PI
    End Function
End Module
