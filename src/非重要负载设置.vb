''' <summary>
''' Declares an empty class with no members, fields or behaviour.
''' </summary>
Public Class 非重要负载设置

End Class
