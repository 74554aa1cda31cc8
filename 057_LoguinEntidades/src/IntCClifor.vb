''' <summary>
''' The person (CLIFOR) code tied to a login. Screens cast the logged-in user to this interface
''' to read the code of the seller or cashier that the user stands for.
''' </summary>
Public Interface IntCClifor
    Property CCLifor As String
End Interface
