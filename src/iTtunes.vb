' Holds a single private String field, visible only within this module.
Option Explicit On
Option Strict On

Module iTtunes
    Private errmsg As String
End Module
