''' <summary>
''' What a drop or paste does with the files: DataGet until the data is read, AskMe while the copy /
''' move / cancel menu is open, then the choice.
''' </summary>
Public Enum DropMode
    DataGet
    AskMe
    Copy
    Move
    Cancel
End Enum
