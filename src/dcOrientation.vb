''' <summary>
''' A window that the DockPanelSuite docking panel can dock, float or show as a tab.
''' </summary>
Public Class dcOrientation
    Inherits WeifenLuo.WinFormsUI.Docking.DockContent
End Class
