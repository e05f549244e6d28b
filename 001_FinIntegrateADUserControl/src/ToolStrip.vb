''' <summary>
''' A reusable toolbar control with seven buttons: New, Save, Delete, Close, Import, Export and
''' Generate. For each button, one property sets whether it is enabled and another sets whether it
''' is shown. Each setter stores the value in a private flag and then copies it onto the matching
''' button, and the getter reads only that flag. Each button's Click is relayed as a parameterless
''' public event, so the host form handles the toolbar's events instead of reaching into its
''' buttons.
''' </summary>
Public Class ToolStrip
    ''' <summary>
    ''' Enabled flags for all seven buttons start as True. Each getter returns its flag rather than
    ''' the button's own Enabled value, so a button changed directly without going through the
    ''' property will not match what the getter reports.
    ''' </summary>
    Dim blnSaveEnable As Boolean = True
    Dim blnNewEnable As Boolean = True
    Dim blnDeleteEnable As Boolean = True
    Dim blnCloseEnable As Boolean = True
    Dim blnImportEnable As Boolean = True
    Dim blnExportEnable As Boolean = True
    Dim blnGenerateEnable As Boolean = True
    ''' <summary>
    ''' Visible flags mirror the enabled flags above and also start as True. The getters report the
    ''' last value written through the property, not whether the button is actually on screen.
    ''' </summary>
    Dim blnSaveVisible As Boolean = True
    Dim blnNewVisible As Boolean = True
    Dim blnDeleteVisible As Boolean = True
    Dim blnCloseVisible As Boolean = True
    Dim blnImportVisible As Boolean = True
    Dim blnExportVisible As Boolean = True
    Dim blnGenerateVisible As Boolean = True

#Region " Properties "
    ''' <summary>
    ''' The Category attribute files the property under that category in the designer's property
    ''' grid. Setting it at design time or in code runs the setter, so the Save button updates at
    ''' once.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledSaveNCloseButton() As Boolean
        Get
            Return blnSaveEnable
        End Get
        Set(ByVal value As Boolean)
            ' The flag is stored before the button is touched, so the getter returns the new value
            ' even while the button is being updated.
            blnSaveEnable = value
            ' The branch only copies the flag across: True enables the Save button and False
            ' disables it. Despite this property's name, the Close button is never changed here;
            ' it has its own EnabledCloseButton property.
            If blnSaveEnable = True Then
                SaveToolStripButton.Enabled = True
            Else
                SaveToolStripButton.Enabled = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Visibility is independent of enablement, so a hidden button keeps whatever Enabled value it
    ''' had and shows that state again when made visible.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleSaveButton() As Boolean
        Get
            Return blnSaveVisible
        End Get
        Set(ByVal value As Boolean)
            blnSaveVisible = value
            If blnSaveVisible = True Then
                SaveToolStripButton.Visible = True
            Else
                SaveToolStripButton.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same store-then-apply pattern as the Save properties, but targets the New
    ''' button.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledNewButton() As Boolean
        Get
            Return blnNewEnable
        End Get
        Set(ByVal value As Boolean)
            blnNewEnable = value
            If blnNewEnable = True Then
                NewToolStripButton.Enabled = True
            Else
                NewToolStripButton.Enabled = False
            End If
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleNewButton() As Boolean
        Get
            Return blnNewVisible
        End Get
        Set(ByVal value As Boolean)
            blnNewVisible = value
            If blnNewVisible = True Then
                NewToolStripButton.Visible = True
            Else
                NewToolStripButton.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' A disabled Delete button raises no Click, so setting this property to False also stops
    ''' ToolBarbtnDelete_Click from firing through user clicks.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledDeleteButton() As Boolean
        Get
            Return blnDeleteEnable
        End Get
        Set(ByVal value As Boolean)
            blnDeleteEnable = value
            If blnDeleteEnable = True Then
                DeleteToolStripButton.Enabled = True
            Else
                DeleteToolStripButton.Enabled = False
            End If
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleDeleteButton() As Boolean
        Get
            Return blnDeleteVisible
        End Get
        Set(ByVal value As Boolean)
            blnDeleteVisible = value
            If blnDeleteVisible = True Then
                DeleteToolStripButton.Visible = True
            Else
                DeleteToolStripButton.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Export and Import each have their own pair of properties, so one can be turned off while the
    ''' other stays available.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledExportButton() As Boolean
        Get
            Return blnExportEnable
        End Get
        Set(ByVal value As Boolean)
            blnExportEnable = value
            If blnExportEnable = True Then
                ExportToolStripButton.Enabled = True
            Else
                ExportToolStripButton.Enabled = False
            End If
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleExportButton() As Boolean
        Get
            Return blnExportVisible
        End Get
        Set(ByVal value As Boolean)
            blnExportVisible = value
            If blnExportVisible = True Then
                ExportToolStripButton.Visible = True
            Else
                ExportToolStripButton.Visible = False
            End If
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledImportButton() As Boolean
        Get
            Return blnImportEnable
        End Get
        Set(ByVal value As Boolean)
            blnImportEnable = value
            If blnImportEnable = True Then
                ImportToolStripButton.Enabled = True
            Else
                ImportToolStripButton.Enabled = False
            End If
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleImportButton() As Boolean
        Get
            Return blnImportVisible
        End Get
        Set(ByVal value As Boolean)
            blnImportVisible = value
            If blnImportVisible = True Then
                ImportToolStripButton.Visible = True
            Else
                ImportToolStripButton.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the only property that changes the Close button's enabled state.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledCloseButton() As Boolean
        Get
            Return blnCloseEnable
        End Get
        Set(ByVal value As Boolean)
            blnCloseEnable = value
            If blnCloseEnable = True Then
                CloseToolStripButton.Enabled = True
            Else
                CloseToolStripButton.Enabled = False
            End If
        End Set
    End Property

    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleCloseButton() As Boolean
        Get
            Return blnCloseVisible
        End Get
        Set(ByVal value As Boolean)
            blnCloseVisible = value
            If blnCloseVisible = True Then
                CloseToolStripButton.Visible = True
            Else
                CloseToolStripButton.Visible = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this to False disables only the Generate button and leaves the other six as they
    ''' are.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property EnabledGenerateButton() As Boolean
        Get
            Return blnGenerateEnable
        End Get
        Set(ByVal value As Boolean)
            blnGenerateEnable = value
            If blnGenerateEnable = True Then
                GenerateToolStripButton.Enabled = True
            Else
                GenerateToolStripButton.Enabled = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last of the fourteen properties; like the others, it changes one button's Visible value and
    ''' nothing else.
    ''' </summary>
    <System.ComponentModel.Category("FinIntegrateADUserControl")> _
    Public Property VisibleGenerateButton() As Boolean
        Get
            Return blnGenerateVisible
        End Get
        Set(ByVal value As Boolean)
            blnGenerateVisible = value
            If blnGenerateVisible = True Then
                GenerateToolStripButton.Visible = True
            Else
                GenerateToolStripButton.Visible = False
            End If
        End Set
    End Property

#End Region

    ''' <summary>
    ''' These events carry no sender or arguments, so a handler cannot tell which toolbar instance
    ''' raised them. A form with two of these controls needs a separate handler for each instance.
    ''' </summary>
    Public Event ToolBarbtnSave_Click()
    Public Event ToolBarbtnDelete_Click()
    Public Event ToolBarbtnNew_Click()
    Public Event ToolBarbtnClose_Click()
    Public Event ToolBarbtnImport_Click()
    Public Event ToolBarbtnExport_Click()
    Public Event ToolBarbtnGenerate_Click()

#Region " ToolBar.btnNew "
    ''' <summary>
    ''' The Handles clause attaches this method to the button's Click. RaiseEvent does nothing when
    ''' no handler is attached, so an unhandled button click is silently ignored.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        RaiseEvent ToolBarbtnNew_Click()
    End Sub
#End Region

#Region " ToolBar.btnSave "
    ''' <summary>
    ''' Relays the Save button's click to the host form as ToolBarbtnSave_Click, without saving
    ''' anything itself.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        RaiseEvent ToolBarbtnSave_Click()
    End Sub
#End Region

#Region " ToolBar.btnDelete "
    ''' <summary>
    ''' Only forwards the click; any confirmation before deleting must be done by the host's
    ''' handler.
    ''' </summary>
    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click
        RaiseEvent ToolBarbtnDelete_Click()
    End Sub
#End Region

#Region " ToolBar.Close "
    ''' <summary>
    ''' Raising the event does not close the parent form; the host's handler decides what Close
    ''' means.
    ''' </summary>
    Private Sub CloseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripButton.Click
        RaiseEvent ToolBarbtnClose_Click()
    End Sub
#End Region

#Region " ToolBar.Import "
    ''' <summary>
    ''' Forwards the Import click without arguments, so the host must work out what to import from
    ''' its own state.
    ''' </summary>
    Private Sub ImportToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripButton.Click
        RaiseEvent ToolBarbtnImport_Click()
    End Sub
#End Region

#Region " ToolBar.Export "
    ''' <summary>
    ''' Same relay as Import, raising ToolBarbtnExport_Click for the Export button.
    ''' </summary>
    Private Sub ExportToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToolStripButton.Click
        RaiseEvent ToolBarbtnExport_Click()
    End Sub
#End Region

#Region " ToolBar.Generate "
    ''' <summary>
    ''' Last relay; it runs only if the Generate button is both enabled and visible when clicked.
    ''' </summary>
    Private Sub GenerateToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateToolStripButton.Click
        RaiseEvent ToolBarbtnGenerate_Click()
    End Sub
#End Region

End Class
