''' <summary>
''' Has no members, so its instances carry no data or behaviour.
''' </summary>
Public Class classWebData

End Class
