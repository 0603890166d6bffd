Namespace Quick_BSM_Editor_GUI
''' <summary>
''' Shows the extraction tool's output while the main window's DebugWindowCheckBox is on.
''' </summary>
Public Class frmDebug
End Class
End Namespace
