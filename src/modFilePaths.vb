''' <summary>
''' Derives database connection strings and folder paths from gsSystemPath and the body type in
''' udtGlobal. GetDataSources fills the shared database strings and the drawings folder.
''' GetImageFilePath builds its folder from the name that SetBodyTypeName stores, so SetBodyTypeName
''' must run first.
''' </summary>
Module modFilePaths
    Friend Sub GetDataSources()

        gsPatternsConn = "Data Source=" & gsSystemPath & "\Databases\zalvaNia.sdf;" & "Password=YOUR_PATTERNS_DB_PASSWORD;"
        gsChartsData = "Data Source=" & gsSystemPath & "\Databases\eCharts.sdf;" & "Password =YOUR_SHARED_DB_PASSWORD;"
        gsPhotosData = "Data Source=" & gsSystemPath & "\Databases\ePPhotos" & gsChartsExt

        ' Body type 1 selects the men's styles set, 2 children's and 3 accessories; 0 and any
        ' other value fall to the women's set.
        Select Case udtGlobal.BodyType
            Case 1
                gsStylesData = "Data Source=" & gsSystemPath & "\Databases\eMStyles.sdf;" & "Password =YOUR_SHARED_DB_PASSWORD;"
                gsDrawingsPath = gsSystemPath & "\Drawings\Men\"
            Case 2
                gsStylesData = "Data Source=" & gsSystemPath & "\Databases\eCStyles.sdf;" & "Password =YOUR_SHARED_DB_PASSWORD;"
                gsDrawingsPath = gsSystemPath & "\Drawings\Children\"
            Case 3
                gsStylesData = "Data Source=" & gsSystemPath & "\Databases\eAStyles.sdf;" & "Password=YOUR_ACCESSORIES_DB_PASSWORD;"
                gsDrawingsPath = gsSystemPath & "\Drawings\Accessories\"
            Case Else
                gsStylesData = "Data Source=" & gsSystemPath & "\Databases\eWStyles.sdf;" & "Password =YOUR_SHARED_DB_PASSWORD;"
                gsDrawingsPath = gsSystemPath & "\Drawings\Women\"
        End Select
    End Sub

    Friend Sub SetBodyTypeName()

        ' Values outside 0 to 3 leave sBodyType unchanged.
        Select Case udtGlobal.BodyType
            Case 0
                udtGlobal.sBodyType = "Women"
            Case 1
                udtGlobal.sBodyType = "Men"
            Case 2
                udtGlobal.sBodyType = "Children"
            Case 3
                udtGlobal.sBodyType = "Accessories"
        End Select

    End Sub

    Friend Function GetImageFilePath() As String

        Dim sGarmentType As String
        sGarmentType = GetGarmentTypeForSave(udtStyle.GarmentType)

        ' Accessories stop at the Styles folder; e.g. body type 2, sBodyType Children and garment
        ' folder G give gsSystemPath\Drawings\Children\Styles\G\.
        Select Case udtGlobal.BodyType
            Case 3
                Return gsSystemPath & "\Drawings\" & udtGlobal.sBodyType & "\Styles" & "\"
            Case Else
                Return gsSystemPath & "\Drawings\" & udtGlobal.sBodyType & "\Styles" & "\" & sGarmentType & "\"
        End Select

    End Function

    ''' <summary>
    ''' The path is returned through the ByRef argument, not as a function result.
    ''' </summary>
    Friend Sub GetHTMLFilePath(ByRef sHTMLName As String)

        sHTMLName = gsSystemPath & "\Contents\HTML\catalog.html"

    End Sub

End Module
