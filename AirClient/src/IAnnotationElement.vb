''' <summary>
''' Each annotation draws itself onto the Graphics surface it is given.
''' </summary>
Public Interface IAnnotationElement
    Sub Draw(ByVal g As Graphics)
End Interface
