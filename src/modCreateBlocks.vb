Module modCreateBlocks

    ''' <summary>
    ''' Body types not listed, women included, fall through to the women's path.
    ''' </summary>
    Friend Sub CreateStyle()

        'launch various module update based on body type
        Select Case udtGlobal.BodyType
            Case Is = zalvaNia.m_BODY_TYPES.ACCESSORIES
                CreateStyleAccessories()
            Case Is = zalvaNia.m_BODY_TYPES.MEN
                CreateStyleMen()
            Case Is = zalvaNia.m_BODY_TYPES.CHILDREN
                CreateStyleChildren()
            Case Else
                CreateStyleWomen()
        End Select

    End Sub

    ''' <summary>
    ''' Accessories are redrawn with DrawAccessory. The other body types get an update routine.
    ''' </summary>
    Friend Sub UpdateStyle()

        'launch various module update based on body type
        Select Case udtGlobal.BodyType
            Case Is = zalvaNia.m_BODY_TYPES.ACCESSORIES
                DrawAccessory()
            Case Is = zalvaNia.m_BODY_TYPES.MEN
                UpdateStyleMen()
            Case Is = zalvaNia.m_BODY_TYPES.CHILDREN
                UpdateStyleChildren()
            Case Else
                UpdateStyleWomen()
        End Select

    End Sub

    'no pattern creation required for accessories
    Friend Sub CreateStyleAccessories()

        'do any unload of the jacket form if it is still loaded
        If (gsPrevFormLoadedFlag = "") Then 'no forms were previously loaded
            ' Forms are unloaded only when no earlier form load was recorded.
            UnloadForms()
        End If

        Call LoadAccessoryCatalogStyleRecord()

        'load the pattern form
        gsFormFlag = "frmAccessories"
        ' The form flag and garment type are set before the accessories form is shown. The catalog
        ' form is disposed only after that.
        giGarmentType = m_eGARMENTTYPES.ACCESSORIES  'set the garment type
        frmAccessories.MdiParent = frmMain
        frmAccessories.Show()

        'unload the catalog form
        frmCatalog.Dispose()

    End Sub

End Module
