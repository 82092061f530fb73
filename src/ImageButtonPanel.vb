''' <summary>
''' The panel that holds the canvas; AutoScroll lets it scroll the canvas when the view is zoomed.
''' </summary>
Public Class ImageButtonPanel
    Inherits Panel
End Class
