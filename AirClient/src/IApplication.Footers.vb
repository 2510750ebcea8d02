Partial Public Interface IApplication
    ''' <summary>The bars along the view area; they fold or open the device list.</summary>
    ReadOnly Property Footers As AirViewArea
End Interface
