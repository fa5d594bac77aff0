''' <summary>
''' Holds the help text controls that frmHelp reads for each topic.
''' </summary>
Public Class frmHelp_Resource

End Class
