''' <summary>
''' The main window as the settings window sees it (ApplicationPresentation.Instance).
''' </summary>
Public Interface IApplicationPresentation
End Interface
