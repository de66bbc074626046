''' <summary>
''' Shown while the product is not activated. Checking the key typed into tbInput is the
''' vendor's licence check, which this program does not hold: nothing here activates it.
''' </summary>
Public Class Registration

End Class
