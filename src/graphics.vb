''' <summary>
''' Declares an empty public class, graphics, with no fields or methods.
''' </summary>
Public Class graphics

End Class
