''' <summary>
''' Another window that the DockPanelSuite docking panel can dock, float or show as a tab.
''' </summary>
Public Class dcProximity
    Inherits WeifenLuo.WinFormsUI.Docking.DockContent
End Class
