''' <summary>
''' Says that the database is being saved; DoSave closes it.
''' </summary>
Public Class Saving

End Class
