''' <summary>
''' The Tag of a set's node in FMain's tree, written to LED.XML with the set's elements.
''' </summary>
Public Class TextSet
End Class
