''' <summary>
''' Value-type record of five Double amounts and three String fields, copied whole on assignment.
''' </summary>
Structure comm
    Public sdat As String
    Public open As Double
    Public rece As Double
    Public tota As Double
    Public deli As Double
    Public clos As Double
    Public rema As String
    Public peri As String
End Structure
