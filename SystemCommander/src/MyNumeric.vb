''' <summary>
''' The CFLink ID box of the device pages and the firmware dialog. The designers set Hexadecimal,
''' Minimum and Maximum, and the callers read Value and the hex Text, all as NumericUpDown has them.
''' </summary>
Public Class MyNumeric
    Inherits System.Windows.Forms.NumericUpDown

End Class
