''' <summary>
''' Program entry point and shared helpers for the application. Main scans the command-line
''' arguments, optionally loads startup settings from Startup.xml beside the executable into a
''' TemplateData, settles on a single startup mode, and runs a DocumentForm built for that mode. The
''' mode flags are locals reset together by each recognised switch, so only one mode is ever active.
''' Failures during startup or XML reading go to pHandleError, which shows the message and stack
''' trace in a message box. The module also converts between Boolean and the Janus
''' InheritableBoolean, and starts a fresh document by launching another process.
''' </summary>
Module Common
    ''' <summary>
    ''' Shared, but nothing in this module assigns it; Main keeps its XML settings in a local
    ''' instead.
    ''' </summary>
    Public Template As TemplateData


    ''' <summary>
    ''' pReadXML uses this to look for Startup.xml beside the executable rather than in the current
    ''' working directory.
    ''' </summary>
    Friend Function AppPath() As String
        Return System.AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>
    ''' Default maps to False, so an inherited setting reads as off; any value outside the three
    ''' cases falls out of the Select and also returns False.
    ''' </summary>
    Friend Function CJBool(ByVal value As Janus.Windows.UI.InheritableBoolean) As Boolean
        Select Case value
            Case Janus.Windows.UI.InheritableBoolean.False
                Return False
            Case Janus.Windows.UI.InheritableBoolean.Default
                Return False
            Case Janus.Windows.UI.InheritableBoolean.True
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Every Boolean matches one of the two cases, so this always returns either False or True and
    ''' never Default.
    ''' </summary>
    Friend Function CJBool(ByVal value As Boolean) As Janus.Windows.UI.InheritableBoolean
        Dim bTrue As Boolean = True

        Select Case value
            Case False
                Return Janus.Windows.UI.InheritableBoolean.False
            Case bTrue
                Return Janus.Windows.UI.InheritableBoolean.True
        End Select
    End Function

    Friend Sub About()
        Dim Frm As New BRIROTECAboutDialog
        Frm.ShowDialog()
    End Sub

    <STAThread()> _
    Public Sub Main()
        ' Get the command line arguments as an array of strings.
        Dim s() As String = System.Environment.GetCommandLineArgs()
        ' New document is the fallback mode when no recognised switch appears, or when /ReadXML
        ' yields no usable settings.
        Dim bNewDocument As Boolean = True
        Dim bNewTemplate As Boolean = False
        Dim bOpenDocument As Boolean = False
        Dim bOpenTemplate As Boolean = False
        Dim bCreateReport As Boolean = False

        Dim sFile As String
        Dim sTemplateFile As String
        Dim UserData As TemplateData
        Dim a As String
        Try
            ' Each recognised switch rewrites all five flags, so the last one wins; for example
            ' "/OpenTemplate:a.tx /NewTemplate" starts a new template.
            For Each a In s
                ' When Startup.xml is missing or unreadable, the flags stay as they were;
                ' CreateReport takes precedence if both it and OpenDocument are set.
                If a.StartsWith("/ReadXML") Then
                    UserData = pReadXML()
                    If Not IsNothing(UserData) Then
                        If UserData.CreateReport Then
                            bNewDocument = False
                            bNewTemplate = False
                            bOpenDocument = False
                            bOpenTemplate = False
                            bCreateReport = True
                        ElseIf UserData.OpenDocument Then
                            bNewDocument = False
                            bNewTemplate = False
                            bOpenDocument = True
                            bOpenTemplate = False
                            bCreateReport = False
                            sFile = UserData.FileToOpen
                        End If
                    End If
                ElseIf a.StartsWith("/OpenDocument") Then
                    bNewDocument = False
                    bNewTemplate = False
                    bOpenDocument = True
                    bOpenTemplate = False
                    bCreateReport = False
                    ' The path is everything after the first colon, so
                    ' "/OpenDocument:C:\Docs\a.tx" gives "C:\Docs\a.tx"; with no colon, IndexOf
                    ' returns -1 and the whole switch becomes the file name.
                    sFile = a.Substring(a.IndexOf(":") + 1)
                ElseIf a.StartsWith("/OpenTemplate") Then
                    bNewDocument = False
                    bNewTemplate = False
                    bOpenDocument = False
                    bOpenTemplate = True
                    bCreateReport = False
                    sFile = a.Substring(a.IndexOf(":") + 1)
                ElseIf a.StartsWith("/NewTemplate") Then
                    bNewDocument = False
                    bNewTemplate = True
                    bOpenDocument = False
                    bOpenTemplate = False
                    bCreateReport = False
                End If
            Next

            If bNewDocument Then
                Dim fm As New DocumentForm()
                Application.Run(fm)

            ElseIf bNewTemplate Then
                Dim fm As New DocumentForm(True)
                Application.Run(fm)

            ElseIf bOpenDocument Then
                ' For a missing file, only the message is shown and Main returns without running a
                ' form, which ends the program.
                If Not System.IO.File.Exists(sFile) Then
                    MessageBox.Show("Unable to locate the file: " & sFile, "Error Opening File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' Documents load in the internal Unicode format, while templates below load in
                    ' the internal format.
                    Dim fm As New DocumentForm(sFile, TXTextControl.StreamType.InternalUnicodeFormat)
                    Application.Run(fm)
                End If

            ElseIf bOpenTemplate Then
                If Not System.IO.File.Exists(sFile) Then
                    MessageBox.Show("Unable to locate the file: " & sFile, "Error Opening File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Dim fm As New DocumentForm(sFile, TXTextControl.StreamType.InternalFormat)
                    Application.Run(fm)
                End If

            ElseIf bCreateReport Then
                ' bCreateReport is only set inside the /ReadXML branch, after UserData has been
                ' checked against Nothing.
                Dim fm As New DocumentForm(UserData)
                Application.Run(fm)

            End If

        Catch ex As Exception
            ' This covers errors from argument parsing and any exception that escapes
            ' Application.Run.
            pHandleError(ex)
        End Try
    End Sub

    Public Sub NoAdminSecurityMsg()
        ' Pumps pending messages so the screen repaints once the dialog closes.
        MessageBox.Show("You do not an Administrator for this database.", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Application.DoEvents()
    End Sub

    Private Sub pHandleError(ByVal ex As Exception)
        Dim message As New System.Text.StringBuilder()
        ' Produces two lines: the exception message, then its stack trace.
        message.Append("Error: " & ex.Message & Environment.NewLine)
        message.Append("Stack: " & ex.StackTrace)
        MessageBox.Show(message.ToString, "Program Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Application.DoEvents()
    End Sub

    Private Function pReadXML() As TemplateData
        Dim sXMLFile As String = System.IO.Path.Combine(AppPath, "Startup.xml")
        Dim tpTemplate As New TemplateData
        ' Returns Nothing without opening anything; Main then keeps its current flags.
        If Not System.IO.File.Exists(sXMLFile) Then
            Return Nothing
        End If

        Dim XMLDocument As System.Xml.XmlTextReader
        Try
            XMLDocument = New System.Xml.XmlTextReader(sXMLFile)
            ' With no resolver, external resources such as DTDs are not fetched while reading.
            XMLDocument.XmlResolver = Nothing
            Dim sName As String
            ' Read walks every node, and element names are matched case-sensitively; for a match,
            ' ReadString returns that element's text content.
            While XMLDocument.Read
                sName = XMLDocument.Name
                Select Case sName
                    Case "UserNameID"
                        ' Numeric fields go through CInt, so non-numeric text throws and is
                        ' handled by the Catch below.
                        tpTemplate.UserID = CInt(XMLDocument.ReadString)

                    Case "EmployeeContactID"

                    Case "ProjectID"
                        tpTemplate.ProjectID = CInt(XMLDocument.ReadString)
                    Case "ContactID"
                        tpTemplate.ContactID = CInt(XMLDocument.ReadString)
                    Case "InvoiceID"
                        tpTemplate.InvoiceID = CInt(XMLDocument.ReadString)
                    Case "ReportName"
                        tpTemplate.TemplateFile = XMLDocument.ReadString
                    Case "TemplateType"
                        tpTemplate.TemplateType = CInt(XMLDocument.ReadString)
                    Case "EnvelopeMailingAddress"
                        tpTemplate.EnvelopeMailingAddress = XMLDocument.ReadString
                    Case "FileToOpen"
                        tpTemplate.FileToOpen = XMLDocument.ReadString
                    Case "OpenDocument"
                        ' CBool accepts text such as "True" or "False" in any letter case; other
                        ' text throws.
                        tpTemplate.OpenDocument = CBool(XMLDocument.ReadString)
                    Case "CreateReport"
                        tpTemplate.CreateReport = CBool(XMLDocument.ReadString)
                    Case "InvoiceDetails"
                        tpTemplate.InvoiceDetails = XMLDocument.ReadString
                    Case "InvoiceDetails1"
                        tpTemplate.InvoiceDetails1 = XMLDocument.ReadString
                    Case "InvoiceDetails2"
                        tpTemplate.InvoiceDetails2 = XMLDocument.ReadString
                    Case "InvoiceDetails3"
                        tpTemplate.InvoiceDetails3 = XMLDocument.ReadString
                    Case "InvoiceDetails4"
                        tpTemplate.InvoiceDetails4 = XMLDocument.ReadString
                    Case "DatabasePath"
                        tpTemplate.DatabasePath = XMLDocument.ReadString
                End Select
            End While
            ' The Finally block closes the reader on the error path as well.
            XMLDocument.Close()
            Return tpTemplate
        Catch ex As Exception
            ' After reporting, the function ends without a Return and yields the type's default
            ' value; for a class, Main then sees Nothing.
            pHandleError(ex)
        Finally
            If Not IsNothing(XMLDocument) Then XMLDocument.Close()
        End Try
    End Function

    Friend Sub NewDocument()
        Try
            ' The new instance gets no switches, so its Main opens a blank document in a separate
            ' process.
            Process.Start(Application.ExecutablePath)
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub pNewTemplate()
    End Sub

    Private Sub pOpenDocument()

    End Sub

    Private Sub pOpenDocument(ByVal form As DocumentForm, ByVal fileName As String)
        Try
            ' If the form accepts the file as the Unicode internal format, it is left alone;
            ' otherwise it is disposed.
            If form.FileTypeConfirmed(fileName, TXTextControl.StreamType.InternalUnicodeFormat) Then
                Exit Sub
            Else
                form.Dispose()
                ' Because the parameter is ByVal, this clears only the local copy; the caller's
                ' reference is unchanged.
                form = Nothing
            End If
        Catch ex As Exception
            pHandleError(ex)
        End Try
    End Sub

    Private Sub pOpenTemplate()

    End Sub


End Module
