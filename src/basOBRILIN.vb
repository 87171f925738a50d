''' <summary>
''' Lays out the Main form's header and footer controls and switches its caption and order button
''' between trial and full modes, using this module's product strings and the IS_TRIAL_VERSION flag.
''' INIT_OBRILIN runs the layout first, then applies the trial-dependent settings. ORDER_NOW has an
''' event-handler signature and opens a vendor page chosen by the same flag.
''' </summary>
Module basOBRILIN

    Public Sub INIT_OBRILIN()

        ' If Setup_Panel1 raises an error, execution resumes here, so the caption and button
        ' visibility are still set.
        On Error Resume Next

        Call Setup_Panel1()
        If IS_TRIAL_VERSION Then
            Main.ORDERBUTTON.Visible = True
            Main.Text = APP_NAME & " [Demo]"
        Else
            Main.ORDERBUTTON.Visible = False
            Main.Text = APP_NAME
        End If

    End Sub

    Public Sub Setup_Panel1()
        Dim BorderSize As Integer
        BorderSize = 10

        ' Panel1 spans the client width minus a 10-pixel border on each side; a 500-wide client
        ' gives 480.
        Main.Panel1.Width = Main.ClientRectangle.Width - (BorderSize * 2)
        Main.Panel1.Left = BorderSize
        Main.Panel1.Top = Main.ClientRectangle.Height - Main.Panel1.ClientRectangle.Height - BorderSize

        Main.lblCopyright.Text = "Copyright © Example Apps"
        Main.lblCopyright.Left = BorderSize
        Main.lblURL.Left = Main.Panel1.ClientRectangle.Width - Main.lblURL.ClientRectangle.Width - BorderSize

        ' Centres the label vertically in the panel; CInt rounds half to even, so
        ' (40/2)-(15/2)=12.5 becomes 12.
        Main.lblCopyright.Top = CInt((Main.Panel1.ClientRectangle.Height / 2) - (Main.lblCopyright.ClientRectangle.Height / 2))
        Main.lblURL.Top = CInt((Main.Panel1.ClientRectangle.Height / 2) - (Main.lblURL.ClientRectangle.Height / 2))

        Main.lblTITLE.Top = 7
        Main.lblShortDesc.Top = Main.lblTITLE.Bottom - 2
        Main.lblTITLE.Text = APP_NAME
        Main.lblShortDesc.Text = APP_SHORT_DESC

        Main.ICO.Left = 10
        Main.ICO.Top = 3
        Main.lblTITLE.Left = Main.ICO.Right + 7
        Main.lblShortDesc.Left = Main.lblTITLE.Left + 1

        Main.ORDERBUTTON.Top = CInt((Main.lblLine.ClientRectangle.Height / 2) - (Main.ORDERBUTTON.ClientRectangle.Height / 2))
        ' The button's top offset is reused as its right margin.
        Main.ORDERBUTTON.Left = Main.ClientRectangle.Width - Main.ORDERBUTTON.ClientRectangle.Width - Main.ORDERBUTTON.Top

    End Sub

    Public Sub ORDER_NOW(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call OPEN_ORDERING_URL()
    End Sub

    Public Sub OPEN_ORDERING_URL()
        On Error Resume Next
        If IS_TRIAL_VERSION Then
            OpenURL("http://www.vendor.example/order/" & APP_TAG)
        Else
            OpenURL("http://www.vendor.example/products/" & APP_TAG)
        End If
    End Sub

    Private imgBorder As Bitmap

    Public APP_NAME As String = "Log Memory Usage"
    Public APP_TAG As String = "log-memory-usage"
    Public APP_SHORT_DESC As String = "Monitor and log all memory usage on your computer."
    ''' <summary>
    ''' Controls both the "[Demo]" caption suffix and whether the order or the product page opens.
    ''' </summary>
    Public IS_TRIAL_VERSION As Boolean = True

End Module
