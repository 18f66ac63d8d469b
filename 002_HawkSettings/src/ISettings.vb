' Declares the parameterless load and save calls a settings object implements.
Imports Hawk

Public Interface ISettings
    Sub LoadFrom()
    Sub SaveTo()
End Interface
