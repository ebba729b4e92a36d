''' <summary>The application-log entry handed to a save; the page sets none of its members.</summary>
Public Class ApplogDto
End Class
