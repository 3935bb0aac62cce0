''' <summary>
''' One ECM whose records the options screen can switch on or off. Form1 holds five, ECM 1 at
''' index 0.
''' </summary>
Public Class Ecm
    Public Enabled As Boolean
End Class
