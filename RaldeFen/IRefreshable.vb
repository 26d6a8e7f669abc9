''' <summary>
''' Declares one parameterless Refresh operation that each implementing type must supply.
''' </summary>
Friend Interface IRefreshable
    Sub Refresh()
End Interface
