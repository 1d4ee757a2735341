' Declares public variables, a mix of Object and Integer, shared across the whole program.
Option Explicit On
Option Strict On

Module TimeTests
    Public i1, i2 As Object
    Public i3 As Integer
    Public i4, i5 As Object
    Public i6 As Integer
    Public i9, i7, i8 As Object
    Public i10 As Object
    Public i11 As Integer
    Public i21, i20, i22 As Object
    Public i23 As Integer

End Module
