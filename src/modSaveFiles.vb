Imports System.Reflection
Imports cyneRia.modErrorCodes
Imports cyneRia.modGlobals
Imports cyneRia.modContralArrays
Imports cyneRia.modSettings

Friend Module modSaveFiles
    'This code handles the saving of the Temp , Front and Back Patterns.
    'Prior to running this module the form that draws the patterns will
    'already be closed.
    'When the user clicks on either of the Save commands, he will be prompted
    'and data entered on the appropriate Save Form.  Then the program will
    'draw the pattern on the Draw Form and then save the pattern.
    'This module will be called after the particular Draw Form has completed its' task.

#Region "Files to be saved upon closing zalvaNia"

    ''' <summary>
    ''' The temp pattern is saved first, then the named pattern file, and the settings are updated
    ''' last.
    ''' </summary>
    Friend Sub SavzalvaNia() 'This procedure allows us to save the Temp patterns when the user quits the program

        'This saves the temp pattern
        CAD1.SaveLAS(gsTempPatterns)

        ' LastSavePath is reset to the Patterns folder on every quit.
        udtGlobal.LastSavePath = gsSystemPath & "\Patterns\"
        Dim bSave As Boolean
        'This saves the File for the Front Torso Pattern
        Dim sFile As String = udtGlobal.LastSavePath & udtStyle.StyleName & "_" &
                                  udtMeas.ChartName & ".las"
        bSave = CAD1.SaveLAS(sFile)
        ' gbTorsoFile is only set here, never cleared.
        If bSave Then gbTorsoFile = True

        ' This flag is set even when SaveLAS returned False.
        gbPatternsSaved = True

        'Update the Reg Tbl table and the (Default.Settings) Settings File
        UpdateSettings()


    End Sub

#End Region

End Module
