' Builds a tabbed setup menu and opens the setup forms chosen from it. createMenu adds three tabs,
' and AddNodeSec gives each one a strip of buttons on the left and a background panel. Clicking a
' button makes AddNode lay a white panel with a list view of entries over the current tab.
' Clicking an entry runs gf_Validate against an XML settings file for two of the entries, then
' ShowForm opens or reuses a form named by the entry's code. createMenu must run before any click,
' because the handlers rely on the currentTab, imglistIcon and panelBackWidth fields it fills.
Imports FinIntegrateADUserBusiness.clsExtended
Public Class clsMain
    ''' <summary>
    ''' Overwritten by every AddNodeSec call; btn_click hands it to AddNode, which adds to whichever
    ''' page is selected at click time.
    ''' </summary>
    Private currentTab As TabControl
    Private currentPanel As Panel
    ''' <summary>
    ''' Filled once by createMenu after the tab loop; its image order must match the indexes
    ''' returned by selectIcon.
    ''' </summary>
    Private imglistIcon As ImageList
    ''' <summary>
    ''' Width of the background panel created by the most recent AddNodeSec call; AddNode makes its
    ''' overlay 20 px narrower so the overlay sits inside it.
    ''' </summary>
    Private panelBackWidth As Integer
    Private oTimer As System.Threading.Timer

    ''' <summary>
    ''' Tab order follows arrMenu, and intLoop is passed to subMenu as the tab index, so tab
    ''' position and subMenu's Case numbers must stay aligned.
    ''' </summary>
    Public Sub createMenu(ByVal TAB As System.Windows.Forms.TabControl, ByVal frm As Object)
        Dim arrMenu(2) As String
        arrMenu(0) = "Setup"
        arrMenu(1) = "Active Directory"
        arrMenu(2) = "FinIntegrate"

        TAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11)
        For intLoop As Integer = 0 To 2
            ' A new one-image list is created and assigned on each pass, so only the last one
            ' stays on the control; each page's ImageIndex 0 refers to the gear image.
            Dim tabImageList As New ImageList()
            With tabImageList
                .Images.Add(My.Resources.gear_config_48)
                .ColorDepth = ColorDepth.Depth32Bit
                .ImageSize = New Size(48, 44)
            End With

            TAB.ImageList = tabImageList
            TAB.TabPages.Add(arrMenu(intLoop))
            TAB.TabPages(TAB.TabPages.Count - 1).ImageIndex = 0
            TAB.TabPages(TAB.TabCount - 1).ForeColor = System.Drawing.Color.White

            ' AddNodeSec places its controls on the last page of TAB, so this call must come right
            ' after the Add for the same tab.
            AddNodeSec(subMenu(intLoop), TAB)
        Next intLoop

        ' ImageSize is set before addIcon adds the images, because changing the size of an
        ' ImageList discards the images it already holds.
        imglistIcon = New ImageList
        With imglistIcon
            .ImageSize = New Size(48, 48)
        End With
        imglistIcon = addIcon(imglistIcon)
    End Sub
    ''' <summary>
    ''' The code column becomes a button name with a "btn" prefix, and DetailMenu matches that name;
    ''' for example, tab 0 yields btnCompany and btnUser. An index outside 0 to 2 gives an empty
    ''' table, so that tab gets no buttons.
    ''' </summary>
    Private Function subMenu(ByVal intIndex As Short) As DataTable
        Dim dtblMenu As New DataTable
        With dtblMenu
            Dim intLoop As Short
            With .Columns
                .Add("code", GetType(System.String))
                .Add("name", GetType(System.String))
            End With
            Select Case intIndex
                Case 0
                    ' Rows are added one per pass, so Rows(intLoop) is always the row just added.
                    For intLoop = 0 To 1
                        Select Case intLoop
                            Case 0
                                .Rows.Add()
                                .Rows(0)("code") = "Company"
                                .Rows(0)("name") = "Company Profile Setup"
                            Case 1
                                .Rows.Add()
                                .Rows(1)("code") = "User"
                                .Rows(1)("name") = "Security Setup"
                        End Select
                    Next intLoop
                Case 1
                    For intLoop = 0 To 1
                        Select Case intLoop
                            Case 0
                                .Rows.Add()
                                .Rows(0)("code") = "FinIntegrate"
                                .Rows(0)("name") = "FinIntegrate Database Location Information Setup"
                            Case 1
                                .Rows.Add()
                                .Rows(1)("code") = "ActiveDirectory"
                                .Rows(1)("name") = "Active Directory Server Information Setup"
                        End Select
                    Next
                Case 2
                    .Rows.Add()
                    .Rows(0)("code") = "FinIntegrateUser"
                    .Rows(0)("name") = "FinIntegrate AD User Setup"
            End Select
        End With
        Return dtblMenu
    End Function
    ''' <summary>
    ''' Stacks one 230-px-wide button per table row in a left strip and puts a stretched logo panel
    ''' to its right at x = 230, on the tab page most recently added.
    ''' </summary>
    Private Sub AddNodeSec(ByVal objDataTable As DataTable, ByVal Tab As TabControl)
        Dim intpospbtnX As Integer = 0
        Dim intpospbtnY As Integer = 0
        Dim panelSecBtn As Panel
        panelSecBtn = New Panel
        With panelSecBtn
            .Size = New Size(230, mdiForm.Height - mdiForm.MenuStrip.Height)
            .Location = New Point(0, 0)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
            .BackColor = Color.LightSteelBlue
        End With

        Dim panelBack As New Panel
        With panelBack
            .Name = "panelBack"
            ' For a main window 1024 px wide, the width is 1024 - 230 - 20 = 774, and that value
            ' is kept in panelBackWidth.
            .Size = New Size(mdiForm.Width - panelSecBtn.Width - 20, mdiForm.Height - mdiForm.MenuStrip.Height - 120)
            panelBackWidth = .Width
            .Location = New Point(230, 0)
            .BackgroundImage = My.Resources.ActivateLogo800
            .BackgroundImageLayout = ImageLayout.Stretch
        End With
        Dim Button As Button
        'Create a button
        For intLoop As Integer = 0 To objDataTable.Rows.Count - 1
            Button = New Button

            With Button
                ' This name is the key read back by DetailMenu and by MouseClick's highlight loop,
                ' so it must stay unique within the strip.
                .Name = "btn" & objDataTable.Rows(intLoop)("code")
                ' DataTable column lookup falls back to a case-insensitive match, so "Name"
                ' resolves to the "name" column.
                .Text = objDataTable.Rows(intLoop)("Name")
                .ImageAlign = ContentAlignment.BottomRight
                'Set flatStyle of the Button Control
                .FlatStyle = FlatStyle.Flat
                .Size = New Size(230, 40)
                .Font = New System.Drawing.Font("Microsoft Sans Serif", 9)
                .BackColor = Color.RoyalBlue
                .Location = New Point(intpospbtnX, intpospbtnY)
                ' The step equals the button height, so the buttons touch: the third one sits at y
                ' = 80.
                intpospbtnY = intpospbtnY + 40
                panelSecBtn.Controls.Add(Button)
                ' Click fires for both mouse and keyboard activation and loads the list, whereas
                ' MouseClick fires only for mouse clicks, so keyboard activation loads the list
                ' without moving the highlight.
                AddHandler Button.Click, AddressOf btn_click
                AddHandler Button.MouseClick, AddressOf MouseClick
            End With

        Next


        ' The strip is added before the background panel, and both go onto the page that
        ' createMenu has just added.
        Tab.TabPages(Tab.TabCount - 1).Controls.Add(panelSecBtn)
        Tab.TabPages(Tab.TabCount - 1).Controls.Add(panelBack)
        currentTab = Tab
    End Sub
    Public Sub btn_click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Button As Button
        Button = DirectCast(sender, Button)
        ' The new list panel lands on the selected page, which is the page holding the clicked
        ' button.
        AddNode(DetailMenu(Button.Name), currentTab)

    End Sub
    Public Sub MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim oButton As Button
        oButton = DirectCast(sender, Button)
        Dim oPanel As Control
        ' Walks every sibling in the clicked button's strip, giving the clicked one the bold
        ' highlight style and resetting the others to the default blue.
        For intLoop As Integer = 0 To oButton.Parent.Controls.Count - 1
            oPanel = oButton.Parent
            If oPanel.Controls(intLoop).Name = oButton.Name Then
                oPanel.Controls(intLoop).BackColor = Color.CornflowerBlue
                oPanel.Controls(intLoop).ForeColor = Color.Beige
                oPanel.Controls(intLoop).Font = New System.Drawing.Font("Microsoft Sans Serif", 9, System.Drawing.FontStyle.Bold)
            Else
                oPanel.Controls(intLoop).BackColor = Color.RoyalBlue
                oPanel.Controls(intLoop).ForeColor = Color.White
                oPanel.Controls(intLoop).Font = New System.Drawing.Font("Microsoft Sans Serif", 9, System.Drawing.FontStyle.Regular)
            End If
        Next intLoop
    End Sub
    ''' <summary>
    ''' Maps a button name to a one-row table whose "S_" code is used by selectIcon for the icon and
    ''' by ShowForm as the form name. An unmatched name gives an empty table and therefore an empty
    ''' list.
    ''' </summary>
    Private Function DetailMenu(ByVal strName As String) As DataTable
        Dim dtblMenu As New DataTable
        With dtblMenu
            .Columns.Add("code", GetType(System.String))
            .Columns.Add("name", GetType(System.String))
            Select Case strName
                Case "btnCompany"
                    .Rows.Add()
                    .Rows(0)("code") = "S_Company"
                    .Rows(0)("name") = "Company Profile Setup"
                Case "btnUser"
                    .Rows.Add()
                    .Rows(0)("code") = "S_User"
                    .Rows(0)("name") = "Admin User Password Setup"
                Case "btnFinIntegrate"
                    .Rows.Add()
                    .Rows(0)("code") = "S_FinIntegrate"
                    .Rows(0)("name") = "FinIntegrate Database Location Information Setup"
                Case "btnActiveDirectory"
                    .Rows.Add()
                    .Rows(0)("code") = "S_ActiveDirectory"
                    .Rows(0)("name") = "Active Directory Controller Information Setup"
                Case "btnFinIntegrateUser"
                    .Rows.Add()
                    .Rows(0)("code") = "S_FinIntegrateUser"
                    .Rows(0)("name") = "FinIntegrate Active Directory User Setup"
            End Select
        End With

        Return dtblMenu
    End Function
    ''' <summary>
    ''' Each call stacks a new panel and list view on the selected page and brings them to the
    ''' front; earlier overlays stay underneath.
    ''' </summary>
    Private Sub AddNode(ByVal objDatatable As DataTable, ByVal Tab As TabControl)

        'Add Panel to TabControl
        Dim panelSec As New Panel
        With panelSec
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .Name = "Secpanel"
            .BackColor = Color.White
            ' For a main window 768 px high with a 24 px menu strip, the height is 768 - 24 - 120
            ' - 230 = 394.
            .Size = New Size((panelBackWidth - 20), mdiForm.Height - mdiForm.MenuStrip.Height - 120 - 230)
            .Location = New Point(230, 0)
        End With

        currentPanel = panelSec
        Dim lv As New ListView
        With lv
            .View = System.Windows.Forms.View.List
            .Size = New Size(580, 415)
            .BackColor = System.Drawing.Color.White
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .BorderStyle = System.Windows.Forms.BorderStyle.None
        End With

        For intLoop As Integer = 0 To objDatatable.Rows.Count - 1
            Dim lvi As ListViewItem
            ' A code missing from selectIcon falls through its Select, and the function then
            ' returns the Integer default of 0, which is the company icon.
            Dim intIcon As Integer = selectIcon(objDatatable.Rows(intLoop)("code"))

            lv.SmallImageList = imglistIcon
            lvi = New ListViewItem(CStr(objDatatable.Rows(intLoop)("name")), intIcon)
            With lvi
                .Font = New System.Drawing.Font("Microsoft Sans Serif", 9)
                ' In List view, subitem 1 is not shown, but Lv_Click reads the code back from it
                ' to choose the form.
                .SubItems.Add(objDatatable.Rows(intLoop)("code"))
                .Tag = objDatatable.Rows(intLoop)("name")
            End With
            lv.Items.Add(lvi)
        Next intLoop

        panelSec.Controls.Add(lv)
        AddHandler lv.Click, AddressOf Lv_Click
        Tab.TabPages(Tab.SelectedIndex).Controls.Add(panelSec)
        panelSec.BringToFront()
    End Sub

    ''' <summary>
    ''' The order of the added images is the index contract used by selectIcon, so any image
    ''' inserted here shifts every later icon.
    ''' </summary>
    Private Function addIcon(ByVal imglistIcon As ImageList) As ImageList
        With imglistIcon.Images
            .Add(My.Resources.Company_Profile)
            .Add(My.Resources.User)
            .Add(My.Resources.FinIntegrate_48)
            .Add(My.Resources.server_config_48)
            .Add(My.Resources.FinIntegrateADUserSetup)
        End With

        Return imglistIcon

    End Function
    Private Function selectIcon(ByVal strCode As String) As Integer
        Select Case strCode
            Case "S_Company"
                Return 0
            Case "S_User"
                Return 1
            Case "S_FinIntegrate"
                Return 2
            Case "S_ActiveDirectory"
                Return 3
            Case "S_FinIntegrateUser"
                Return 4
        End Select
    End Function
    ''' <summary>
    ''' Reads the code of the focused item. Active Directory setup and AD user setup must first pass
    ''' gf_Validate, while the other codes go straight to ShowForm, which then creates the form from
    ''' this program's own assembly.
    ''' </summary>
    Public Sub Lv_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim lvi As ListViewItem = DirectCast(sender, ListView).FocusedItem
        Dim strSystem As String = lvi.SubItems(1).Text
        If strSystem = "S_ActiveDirectory" Or strSystem = "S_FinIntegrateUser" Then
            If gf_Validate(strSystem) = False Then
                Exit Sub
            End If
        End If

        ShowForm(strSystem)
    End Sub
    ''' <summary>
    ''' Loads FinIntegrateADUserDefault.xml from the startup folder and checks the prerequisites for
    ''' the requested form. Both forms need a FinIntegrate location, and the AD user form also needs
    ''' a server and a domain in the first ActiveDirectory row. Each failure shows a message and
    ''' returns False.
    ''' </summary>
    Private Function gf_Validate(ByRef sFormName As String) As Boolean
        Try
            Dim ds As New DataSet
            Dim dtblFinIntegrate As DataTable
            Dim dtblActiveDirectory As DataTable
            Dim objSetupXML As System.IO.FileStream
            ' FileMode.Open throws when the file does not exist, and the exception is routed to
            ' the outer Catch, which reports it and returns False.
            objSetupXML = New System.IO.FileStream(Application.StartupPath & "/FinIntegrateADUserDefault.xml", System.IO.FileMode.Open)
            Try
                ds.ReadXml(objSetupXML)
            Finally
                objSetupXML.Close()
            End Try
            With ds
                ' IndexOf returns -1 for a missing table, and indexing with -1 throws, which also
                ' ends in the Catch.
                dtblFinIntegrate = .Tables(.Tables.IndexOf("FinIntegrate"))
                dtblActiveDirectory = .Tables(.Tables.IndexOf("ActiveDirectory"))
            End With
            If sFormName = "S_ActiveDirectory" Then
                If Not gf_ValidateFinIntegrate(dtblFinIntegrate) Then
                    Return False
                End If
            End If
            If sFormName = "S_FinIntegrateUser" Then
                If Not gf_ValidateFinIntegrate(dtblFinIntegrate) Then
                    Return False
                End If
                ' Only the first row is checked, and an empty server or domain is rejected with
                ' the same message as a table with no rows.
                With dtblActiveDirectory
                    If .Rows.Count > 0 Then
                        If IsDBStrNull(.Rows(0)("ActiveDirectoryServer")) = "" Then
                            gclsError.gf_ErrorHandler("InvalidActiveDirectoryInformation", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                            Return False
                        End If
                        If IsDBStrNull(.Rows(0)("ActiveDirectoryDomain")) = "" Then
                            gclsError.gf_ErrorHandler("InvalidActiveDirectoryInformation", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                            Return False
                        End If
                    Else
                        gclsError.gf_ErrorHandler("InvalidActiveDirectoryInformation", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                        Return False
                    End If
                End With
            End If
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, False)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Accepts the table only when its first row has a non-empty FinIntegrateLocation; if the table
    ''' has no rows, or the location is empty, a message is shown and False is returned.
    ''' </summary>
    Private Function gf_ValidateFinIntegrate(ByRef dtblFinIntegrate As DataTable) As Boolean
        Try
            With dtblFinIntegrate
                If .Rows.Count > 0 Then
                    If IsDBStrNull(.Rows(0)("FinIntegrateLocation")) = "" Then
                        gclsError.gf_ErrorHandler("InvalidFinIntegrate", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                        Return False
                    End If
                Else
                    gclsError.gf_ErrorHandler("InvalidFinIntegrate", MessageBoxButtons.OK, MessageBoxIcon.Information, False)
                    Return False
                End If
            End With
            Return True
        Catch ex As Exception
            gclsError.gf_ErrorHandler(ex, False)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reuses an open MDI child whose Name equals strName. Otherwise, if strAssembly is non-empty,
    ''' it creates the form from that DLL in the startup folder; if not, it creates the form from
    ''' the main window's assembly.
    ''' </summary>
    Public Sub ShowForm(ByVal strName As String, Optional ByVal strAssembly As String = "", Optional ByVal strTitle As String = "")
        Try
            For intLoop As Integer = 0 To mdiForm.MdiChildren.Length - 1
                ' Reuse works only when the form's Name property equals the code passed in;
                ' otherwise every click opens a new instance.
                If mdiForm.MdiChildren(intLoop).Name = strName Then
                    mdiForm.MdiChildren(intLoop).Activate()
                    mdiForm.MdiChildren(intLoop).Show()
                    mdiForm.MdiChildren(intLoop).BringToFront()
                    mdiForm.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next intLoop

            If strAssembly > "" Then
                Dim assName As New System.Reflection.AssemblyName
                ' Loads the file strAssembly.dll from the startup folder and looks up the type
                ' strAssembly.strName, ignoring case. Because throwOnError is True, a missing type
                ' raises an exception instead of returning Nothing.
                assName.CodeBase = Application.StartupPath & "\" & strAssembly & ".dll"
                Dim ass As System.Reflection.Assembly = System.Reflection.Assembly.Load(assName)
                Dim frm As Form = Nothing
                Dim formtype As Type = ass.GetType(strAssembly & "." & strName, True, True)

                If Not formtype Is Nothing Then
                    ' Forms opened this way get no MdiParent, so the reuse loop above never finds
                    ' them, and each request opens another window.
                    frm = CType(Activator.CreateInstance(formtype), Form)
                    With frm
                        mdiForm.Cursor = Cursors.Default
                        .Tag = mdiForm
                        .StartPosition = FormStartPosition.CenterScreen
                        .MaximizeBox = False
                        .BringToFront()
                        .Cursor = Cursors.Default
                        .Icon = mdiForm.Icon
                        .Show()
                        .BringToFront()
                        .Cursor = Cursors.Default
                        .Icon = mdiForm.Icon
                        If strTitle > "" Then
                            .Text = strTitle
                        End If
                    End With
                End If
            Else

                ' The type name is the main assembly's simple name, a dot, and strName, so a code
                ' such as S_Company must match a form class of that name.
                Dim frm As Form = DirectCast(System.AppDomain.CurrentDomain.CreateInstanceAndUnwrap(mdiForm.GetType().Assembly.GetName().Name, mdiForm.GetType().Assembly.GetName().Name & "." & strName), Form)

                With frm
                    .Tag = mdiForm
                    ' Making the form an MDI child lets the loop at the top of ShowForm find and
                    ' reactivate it on later clicks.
                    .MdiParent = mdiForm
                    .StartPosition = FormStartPosition.CenterScreen
                    .MaximizeBox = False

                    .MinimizeBox = False
                    .FormBorderStyle = FormBorderStyle.FixedDialog
                    .Show()
                    .BringToFront()
                    .Cursor = Cursors.Default
                    .Icon = mdiForm.Icon
                    If strTitle > "" Then
                        .Text = strTitle
                    End If
                End With
            End If
        Catch ex As Exception
            mdiForm.Cursor = Cursors.Default
            gclsError.gf_ErrorHandler(ex, False)
        Finally
            ' Resets the cursor and pumps pending messages whether or not the form opened; any
            ' error raised here is swallowed.
            Try
                mdiForm.Cursor = Cursors.Default
                Application.DoEvents()
            Catch ex As Exception

            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Scales mg to fit within width by height, keeping its aspect ratio, and sizes the output to
    ''' the scaled image instead of padding it. For example, a 400x200 image fitted into 100x100
    ''' gives ratio 4 and returns a 100x50 bitmap.
    ''' </summary>
    Private Function ResizeImage(ByVal mg As Bitmap, ByVal width As Integer, ByVal height As Integer) As Bitmap
        Dim targetSize As Size = New Size(width, height)
        Dim graphic As Graphics
        Dim resized As Bitmap
        Dim ratio As Double = 0
        Dim hRatio As Double = 0
        Dim wRatio As Double = 0
        Dim hScale As Integer = 0
        Dim wScale As Integer = 0
        Dim rectDestination As Rectangle
        Dim sizeDestination As Size
        Dim widthIsLarger As Boolean = False
        Dim heightIsLarger As Boolean = False

        resized = New Bitmap(targetSize.Width, targetSize.Height)

        ' Picks the axis that needs the larger reduction; equal ratios take the height branch.
        If mg.Width / Convert.ToDouble(targetSize.Width) > mg.Height / Convert.ToDouble(targetSize.Height) Then
            ratio = Convert.ToDouble(mg.Width) / Convert.ToDouble(targetSize.Width)
            widthIsLarger = True
        Else
            ratio = Convert.ToDouble(mg.Height) / Convert.ToDouble(targetSize.Height)
            heightIsLarger = True
        End If

        ' Ceiling rounds partial pixels up, so the drawn image can come out one pixel larger than
        ' an exact division would give.
        hRatio = Math.Ceiling(mg.Height / ratio)
        wRatio = Math.Ceiling(mg.Width / ratio)

        sizeDestination = New Size(wRatio, hRatio)

        If widthIsLarger Then
            resized = New Bitmap(targetSize.Width, sizeDestination.Height)
            heightIsLarger = False
        End If

        If heightIsLarger Then
            resized = New Bitmap(sizeDestination.Width, targetSize.Height)
            widthIsLarger = False
        End If

        wScale = targetSize.Width - sizeDestination.Width
        hScale = targetSize.Height - sizeDestination.Height

        graphic = Graphics.FromImage(resized)
        graphic.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        graphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        graphic.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality

        rectDestination = New Rectangle(0, 0, sizeDestination.Width, sizeDestination.Height)

        graphic.DrawImage(mg, rectDestination, 0, 0, mg.Width, mg.Height, GraphicsUnit.Pixel)
        Return resized

    End Function

    ''' <summary>
    ''' Matches the Threading.Timer callback signature; it clears TopMost on the main window and
    ''' drops the reference to the timer.
    ''' </summary>
    Private Sub OnTimedEvent(ByVal state As Object)
        mdiForm.TopMost = False
        oTimer = Nothing
    End Sub
End Class
