''' <summary>
''' The phase a scenario is computed in; the values are the scenario types of tblScenario
''' (0 infiltration, water; 1 diffusion, air).
''' </summary>
Public Enum ContaminantSource
    Water = 0
    Air = 1
End Enum

''' <summary>
''' The phase a contamination layer's concentration is given in; the values are the IDs of
''' tblConcType (IDConcType of the contamination layers).
''' </summary>
Public Enum ContaminantTypes
    Total = 0
    Sorbed = 1
    Water = 2
    Air = 3
End Enum
