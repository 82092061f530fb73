''' <summary>
''' The open document and the settings that every part of the program reads.
''' </summary>
Module AppState

    ''' <summary>
    ''' The document being edited. Replaced by a new c_Data on New and by the copy read from a file
    ''' or an undo snapshot.
    ''' </summary>
    Friend Document As New c_Data

    ''' <summary>
    ''' Render scale of the stamps' view images; stamps are drawn at their own pixel size.
    ''' </summary>
    Friend Zoom As Single = 1

    ''' <summary>
    ''' Steps of pen weight per pixel in the stamp dialogs; 1 allows whole pixels only.
    ''' </summary>
    Friend PenWeightDivision As Integer = 1

    ''' <summary>
    ''' The images that c_Item refers to by index.
    ''' </summary>
    Friend ItemImages As New c_Images

    ''' <summary>
    ''' Stamp colours take their alpha from the transparency percent rather than the stored colour.
    ''' </summary>
    Friend AlphaFromTransparency As Boolean = True

    ''' <summary>
    ''' The stamp list entries of the Stamp menu are shown.
    ''' </summary>
    Friend ShowStampListInMenu As Boolean = True

    Friend ShowGrid As Boolean = False

    ''' <summary>
    ''' Temporary files that are deleted when the main window goes away.
    ''' </summary>
    Friend PendingPaths As New List(Of String)

    ''' <summary>
    ''' The document has changes that are not saved.
    ''' </summary>
    Friend IsModified As Boolean = False

End Module
