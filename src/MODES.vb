''' <summary>
''' What frmAddTask and frmEditTask are opened for, read there as AddEditDetailMode: 1 builds a
''' new task, 2 edits the one the caller filled in.
''' </summary>
Public Enum MODES As Byte
    NEW_DATA = 1
    EDIT_DATA = 2
End Enum
