''' <summary>
''' Declares a public class named help that has no members.
''' </summary>
Public Class help

End Class
