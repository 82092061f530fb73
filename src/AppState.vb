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

    Friend ReadOnly Property UnitRate As Integer
        Get
            Return PenWeightDivision
        End Get
    End Property

    Friend ReadOnly Property ScaleFactor As Integer
        Get
            Return PenWeightDivision
        End Get
    End Property

    Friend ReadOnly Property PixelScale As Integer
        Get
            Return PenWeightDivision
        End Get
    End Property

    ''' <summary>
    ''' The images that c_Item refers to by index.
    ''' </summary>
    Friend Context As New c_Images

End Module

Module AppState2

    ''' <summary>
    ''' Stamp colours take their alpha from the transparency percent rather than the stored colour.
    ''' </summary>
    Friend AutoRotate As Boolean = True

    ''' <summary>
    ''' The stamp list entries of the Stamp menu are shown.
    ''' </summary>
    Friend ShowRulers As Boolean = True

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
