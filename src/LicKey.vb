''' <summary>
''' Declares the class, which has no members or behavior of its own.
''' </summary>
Public Class LicKey
End Class
