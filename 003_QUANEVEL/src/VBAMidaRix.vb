' Exposes a COM-visible class that gathers launch parameters for MidaRix.exe and then starts it.
' Callers set the properties first, then call StartMidaRix with the front-end folder. StartMidaRix
' writes the stored values, plus a back-end path read from the current user's registry, to
' Startup.xml in that folder through the dsStartup typed dataset. It then starts MidaRix.exe from
' the same folder with the /ReadXML argument. The properties are plain state that is only used at
' that moment, so every value must be set before StartMidaRix is called. Failure is reported as a
' False result, and the exception is kept for ErrorMessage and ErrorTrace.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Win32
Imports System.Data
Imports System.Data.SqlClient
Imports System.Text
Imports System.Xml

<Microsoft.VisualBasic.ComClass("F43158ED-2ABE-446f-A019-0D68AB580392", "90D90623-379E-4924-923D-39B0B796155C", "3D101BCF-2C03-44ad-ABDF-D7C4670E8285")> _
    Public Class VBAMidaRix

    ''' <summary>
    ''' These three constants must stay equal to the GUIDs in the ComClass attribute above. COM
    ''' clients bind to these identifiers, so changing one side alone leaves the registered class,
    ''' interface and events out of step.
    ''' </summary>
    Public Const ClassId As String = "F43158ED-2ABE-446f-A019-0D68AB580392"
    Public Const InterfaceId As String = "90D90623-379E-4924-923D-39B0B796155C"
    Public Const EventsId As String = "3D101BCF-2C03-44ad-ABDF-D7C4670E8285"

#Region "Private Variables"

    ''' <summary>
    ''' Holds the exception from the last failed StartMidaRix call. It is replaced on each failure
    ''' and never reset on success, so after a later successful call ErrorMessage still returns the
    ''' earlier failure.
    ''' </summary>
    Private _ex As Exception
    ''' <summary>
    ''' Each field below simply backs one property and is read only when the startup file is
    ''' written. A field that was never set goes out as its type's default: 0 for numbers, False for
    ''' Booleans, Nothing for strings and the default Date value.
    ''' </summary>
    Private _ProjectID As Integer
    Private _ProjectName As String
    Private _ReportName As String
    Private _TemplateType As Integer
    Private _ContactID As Integer
    Private _NewFileName As String
    Private _FileToOpen As String
    Private _ReadOnly As Boolean
    Private _UserNameID As Integer
    Private _EmployeeContactID As Integer
    Private _SaveFileAutomatically As Boolean
    Private _CreateReport As Boolean = False
    Private _GeneralProgram As Boolean
    Private _OpenOptions As Boolean
    Private _OpenDocument As Boolean = False
    Private _InvoiceDate As Date
    Private _InvoiceID As Integer
    Private _InvoiceDetails As String
    Private _TotalAmount As Double
    Private _TotalPaid As Double
    Private _TotalDue As Double
    Private _InvoiceDetails1 As String
    Private _InvoiceDetails2 As Double
    Private _InvoiceDetails3 As String
    Private _InvoiceDetails4 As Double
    Private _EnvelopeReturnToAddress As String
    Private _EnvelopeMailingAddress As String

#End Region

#Region "Properties"

    ''' <summary>
    ''' Only StartMidaRix records into _ex, a failure inside CreateXMLFile included.
    ''' </summary>
    ReadOnly Property ErrorMessage() As String
        Get
            ' When no failure has been recorded the Get falls through, so the property returns
            ' Nothing rather than an empty message.
            If _ex IsNot Nothing Then Return _ex.Message
        End Get
    End Property

    ''' <summary>
    ''' The stack trace runs from the throw point to the catch in StartMidaRix. An error rethrown
    ''' from CreateXMLFile therefore still shows the CreateXMLFile frames.
    ''' </summary>
    ReadOnly Property ErrorTrace() As String
        Get
            If _ex IsNot Nothing Then Return _ex.StackTrace
        End Get
    End Property


    ''' <summary>
    ''' The invoice properties below only hold values. CreateXMLFile writes them in the fixed order
    ''' InvoiceDate, InvoiceID, InvoiceDetails, TotalAmount, TotalPaid, TotalDue.
    ''' </summary>
    Property InvoiceDate() As Date
        Get
            Return _InvoiceDate
        End Get
        Set(ByVal value As Date)
            _InvoiceDate = value
        End Set
    End Property

    Property InvoiceID() As Integer
        Get
            Return _InvoiceID
        End Get
        Set(ByVal value As Integer)
            _InvoiceID = value
        End Set
    End Property

    Property InvoiceDetails() As String
        Get
            Return _InvoiceDetails
        End Get
        Set(ByVal value As String)
            _InvoiceDetails = value
        End Set
    End Property

    Property TotalAmount() As Double
        Get
            Return _TotalAmount
        End Get
        Set(ByVal value As Double)
            _TotalAmount = value
        End Set
    End Property

    Property TotalPaid() As Double
        Get
            Return _TotalPaid
        End Get
        Set(ByVal value As Double)
            _TotalPaid = value
        End Set
    End Property

    Property TotalDue() As Double
        Get
            Return _TotalDue
        End Get
        Set(ByVal value As Double)
            _TotalDue = value
        End Set
    End Property

    ''' <summary>
    ''' The four numbered details alternate in type: 1 and 3 are strings, and 2 and 4 are Doubles.
    ''' They are written by position right after TotalDue.
    ''' </summary>
    Property InvoiceDetails1() As String
        Get
            Return _InvoiceDetails1
        End Get
        Set(ByVal value As String)
            _InvoiceDetails1 = value
        End Set
    End Property

    Property InvoiceDetails2() As Double
        Get
            Return _InvoiceDetails2
        End Get
        Set(ByVal value As Double)
            _InvoiceDetails2 = value
        End Set
    End Property

    Property InvoiceDetails3() As String
        Get
            Return _InvoiceDetails3
        End Get
        Set(ByVal value As String)
            _InvoiceDetails3 = value
        End Set
    End Property

    Property InvoiceDetails4() As Double
        Get
            Return _InvoiceDetails4
        End Get
        Set(ByVal value As Double)
            _InvoiceDetails4 = value
        End Set
    End Property

    ''' <summary>
    ''' ProjectID is the second value in the row, right after ProjectName, even though it is
    ''' declared first among the fields.
    ''' </summary>
    Property ProjectID() As Integer
        Get
            Return _ProjectID
        End Get
        Set(ByVal value As Integer)
            _ProjectID = value
        End Set
    End Property

    Property ReportName() As String
        Get
            Return _ReportName
        End Get
        Set(ByVal value As String)
            _ReportName = value
        End Set
    End Property

    Property ProjectName() As String
        Get
            Return _ProjectName
        End Get
        Set(ByVal value As String)
            _ProjectName = value
        End Set
    End Property

    Property TemplateType() As Integer
        Get
            Return _TemplateType
        End Get
        Set(ByVal value As Integer)
            _TemplateType = value
        End Set
    End Property

    Property ContactID() As Integer
        Get
            Return _ContactID
        End Get
        Set(ByVal value As Integer)
            _ContactID = value
        End Set
    End Property

    Property NewFileName() As String
        Get
            Return _NewFileName
        End Get
        Set(ByVal value As String)
            _NewFileName = value
        End Set
    End Property


    ''' <summary>
    ''' The four Boolean switches CreateReport, GeneralProgram, OpenOptions and OpenDocument are
    ''' written consecutively after ReadOnlyDoc. Their meaning is left entirely to the program that
    ''' reads the file.
    ''' </summary>
    Property CreateReport() As Boolean
        Get
            Return _CreateReport
        End Get
        Set(ByVal value As Boolean)
            _CreateReport = value
        End Set
    End Property


    Property GeneralProgram() As Boolean
        Get
            Return _GeneralProgram
        End Get
        Set(ByVal value As Boolean)
            _GeneralProgram = value
        End Set
    End Property

    Property OpenOptions() As Boolean
        Get
            Return _OpenOptions
        End Get
        Set(ByVal value As Boolean)
            _OpenOptions = value
        End Set
    End Property

    Property OpenDocument() As Boolean
        Get
            Return _OpenDocument
        End Get
        Set(ByVal value As Boolean)
            _OpenDocument = value
        End Set
    End Property

    ''' <summary>
    ''' CreateSubKey opens the key, or creates it if absent, so the key itself always exists. If the
    ''' BackEndPath value is missing, GetValue returns Nothing and ToString throws. The Finally
    ''' closes the key whether or not that happens.
    ''' </summary>
    ReadOnly Property BRIROTECBackEndPath() As String
        Get
            Dim reg As RegistryKey
            reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey( _
                "SOFTWARE\VB and VBA Program Settings\Project Tracker Pro\Settings")
            Try
                Return reg.GetValue("BackEndPath").ToString
            Finally
                reg.Close()
            End Try
        End Get
    End Property

    Property FileToOpen() As String
        Get
            Return _FileToOpen
        End Get
        Set(ByVal value As String)
            _FileToOpen = value
        End Set
    End Property

    ''' <summary>
    ''' The property is named ReadOnlyDoc because ReadOnly is a Visual Basic keyword. Its value is
    ''' still written from the _ReadOnly field into the eighth position of the row.
    ''' </summary>
    Property ReadOnlyDoc() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
        End Set
    End Property

    Property UserNameID() As Integer
        Get
            Return _UserNameID
        End Get
        Set(ByVal value As Integer)
            _UserNameID = value
        End Set
    End Property

    Property EmployeeContactID() As Integer
        Get
            Return _EmployeeContactID
        End Get
        Set(ByVal value As Integer)
            _EmployeeContactID = value
        End Set
    End Property

    ''' <summary>
    ''' SaveFileAutomatically, like UserNameID and EmployeeContactID, is written only by
    ''' CreateXMLFile. CreateXMLFileOldSUB does not include these values.
    ''' </summary>
    Property SaveFileAutomatically() As Boolean
        Get
            Return _SaveFileAutomatically
        End Get
        Set(ByVal value As Boolean)
            _SaveFileAutomatically = value
        End Set
    End Property

    ''' <summary>
    ''' This value is only stored on the object. Neither CreateXMLFile nor CreateXMLFileOldSUB
    ''' writes it to Startup.xml.
    ''' </summary>
    Property EnvelopeReturnToAddress() As String
        Get
            Return _EnvelopeReturnToAddress
        End Get
        Set(ByVal value As String)
            ' removed split based on Contact Name and Contact Address on 02-28-09
            ' no longer need to remove any b=r in "," or "vbCr" string because
            ' variable is NOT split based on these characters when referenced in
            ' separate Envelope class [thisenvelope.GetEnvelopeValues(BRIROTECEnvelope.EnvelopeReturnToAddress)].
            _EnvelopeReturnToAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The whole string is passed through unchanged. It is written as the next-to-last value of the
    ''' row, just before the registry back-end path.
    ''' </summary>
    Property EnvelopeMailingAddress() As String
        Get
            Return _EnvelopeMailingAddress
        End Get
        Set(ByVal value As String)
            ' removed split based on Contact Name and Contact Address on 02-28-09
            ' no longer need to remove any b=r in "," or "vbCr" string because
            ' variable is NOT split based on these characters when referenced in
            ' separate Envelope class [thisenvelope.GetEnvelopeValues(BRIROTECEnvelope.EnvelopeReturnToAddress)].
            _EnvelopeMailingAddress = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Writes every parameter as one row of the dsStartup dataset to Startup.xml in the front-end
    ''' folder. Errors are passed on to the caller and not stored in _ex.
    ''' </summary>
    Public Sub CreateXMLFile(ByVal FrontEndPath As String)

        Dim fn As String
        ' Path.Combine inserts a separator only when needed. With an empty FrontEndPath, fn is
        ' just Startup.xml and resolves against the process's current directory.
        fn = System.IO.Path.Combine(FrontEndPath, "Startup.xml")
        Dim Ds As New dsStartup

        Ds.StartupParameters.NewStartupParametersRow()

        Try

            ' The earlier file is removed before anything else runs. If building the row fails, no
            ' stale Startup.xml from a previous call is left behind.
            If File.Exists(fn) Then File.Delete(fn)
            ' Typed-dataset Add methods take their values by position, so this order must match
            ' the StartupParameters column order. BRIROTECBackEndPath is read here, so a missing
            ' registry value aborts before the row is added.
            Ds.StartupParameters.AddStartupParametersRow(_ProjectName, _
                 _ProjectID, _ReportName, _TemplateType, _ContactID, _NewFileName, _FileToOpen, _
                 _ReadOnly, _CreateReport, _GeneralProgram, _OpenOptions, _OpenDocument, _InvoiceDate, _
                 _InvoiceID, _InvoiceDetails, _TotalAmount, _TotalPaid, _TotalDue, _InvoiceDetails1, _
                 _InvoiceDetails2, _InvoiceDetails3, _InvoiceDetails4, _UserNameID, _EmployeeContactID, _
                 _SaveFileAutomatically, _EnvelopeMailingAddress, BRIROTECBackEndPath)

            ' WriteXml with no mode argument writes only the data, not the schema. The file
            ' therefore holds one StartupParameters element with a child element per column, under
            ' the dataset's root element.
            Ds.WriteXml(fn)

        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so
            ' StartMidaRix records the real failure point.
            Throw
        End Try

    End Sub

    Public Sub CreateXMLFileOldSUB(ByVal FrontEndPath As String)

        'REMOVED SEPT 15, 2008

        Dim fn As String
        fn = System.IO.Path.Combine(FrontEndPath, "Startup.xml")
        ' The writer creates the file at once, replacing any existing one, and uses the system's
        ' default ANSI encoding rather than UTF-8.
        Dim wd As New XmlTextWriter(fn, System.Text.Encoding.Default)

        Try
        With wd
            .Formatting = Formatting.Indented
            ' The root element is StartUP with the SUP prefix in the urn:StartUpParameters
            ' namespace. Each child is written with an empty namespace, so child names carry no
            ' prefix.
            .WriteStartElement("SUP", "StartUP", "urn:StartUpParameters")

            .WriteStartElement("ProjectName", "")
            .WriteString(_ProjectName)
            .WriteEndElement()

            .WriteStartElement("ProjectID", "")
            .WriteString(_ProjectID.ToString)
            .WriteEndElement()

            .WriteStartElement("ReportName", "")
            .WriteString(_ReportName)
            .WriteEndElement()

            .WriteStartElement("TemplateType", "")
            .WriteString(_TemplateType.ToString)
            .WriteEndElement()

            .WriteStartElement("ContactID", "")
            ' With implicit conversion, the Integer and Boolean fields written without ToString
            ' become text such as 42 or True. The result matches what ToString gives for the other
            ' fields.
            .WriteString(_ContactID)
            .WriteEndElement()

            .WriteStartElement("NewFileName", "")
            .WriteString(_NewFileName)
            .WriteEndElement()

            .WriteStartElement("FileToOpen", "")
            .WriteString(_FileToOpen)
            .WriteEndElement()

            .WriteStartElement("ReadOnly", "")
            .WriteString(_ReadOnly)
            .WriteEndElement()

            .WriteStartElement("CreateReport", "")
            .WriteString(_CreateReport)
            .WriteEndElement()

            .WriteStartElement("GeneralProgram", "")
            .WriteString(_GeneralProgram)
            .WriteEndElement()

            .WriteStartElement("OpenOptions", "")
            .WriteString(_OpenOptions)
            .WriteEndElement()

            .WriteStartElement("OpenDocument", "")
            .WriteString(_OpenDocument)
            .WriteEndElement()

            .WriteStartElement("InvoiceDate", "")
            .WriteString(_InvoiceDate.ToString)
            .WriteEndElement()

            .WriteStartElement("InvoiceID", "")
            .WriteString(_InvoiceID.ToString)
            .WriteEndElement()

            .WriteStartElement("InvoiceDetails", "")
            .WriteString(_InvoiceDetails)
            .WriteEndElement()

            .WriteStartElement("TotalAmount", "")
            .WriteString(_TotalAmount.ToString)
            .WriteEndElement()

            .WriteStartElement("TotalPaid", "")
            .WriteString(_TotalPaid.ToString)
            .WriteEndElement()

            .WriteStartElement("TotalDue", "")
            .WriteString(_TotalDue.ToString)
            .WriteEndElement()

            .WriteStartElement("InvoiceDetails1", "")
            ' Calling ToString on a string field that was never set throws a
            ' NullReferenceException. The Finally below still closes the writer in that case.
            .WriteString(_InvoiceDetails1.ToString)
            .WriteEndElement()

            .WriteStartElement("InvoiceDetails2", "")
            .WriteString(_InvoiceDetails2.ToString)
            .WriteEndElement()

            .WriteStartElement("InvoiceDetails3", "")
            .WriteString(_InvoiceDetails3.ToString)
            .WriteEndElement()

            .WriteStartElement("InvoiceDetails4", "")
            .WriteString(_InvoiceDetails4.ToString)
            .WriteEndElement()


            .Flush()
            .Close()
        End With
        Finally
            ' The Finally closes the writer even when a write throws part way, so the file handle
            ' is released. The file may then be left incomplete.
            wd.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Returns True as soon as the process has started; it does not wait for MidaRix.exe to finish.
    ''' On failure it returns False and stores the exception for ErrorMessage and ErrorTrace.
    ''' </summary>
    Public Function StartMidaRix(ByVal FrontEndPath As String) As Boolean

        Dim oProc As New System.Diagnostics.Process
        Dim brirotecPath As String

        ' The executable is expected in the same folder that receives Startup.xml. For example,
        ' with C:\App as the folder it runs C:\App\MidaRix.exe.
        brirotecPath = System.IO.Path.Combine(FrontEndPath, "MidaRix.exe")

        Try
            ' The file must be written before Start so that it already exists when the launched
            ' program looks for it. A failed write throws, so the program is not started.
            CreateXMLFile(FrontEndPath)
            ' WorkingDirectory is not set, so the launched program does not automatically start in
            ' FrontEndPath.
            oProc.StartInfo.Arguments = "/ReadXML"
            oProc.StartInfo.FileName = brirotecPath
            ' A missing or unlaunchable MidaRix.exe throws here and is caught below.
            oProc.Start()
            Return True
        Catch ex As Exception
            ' Keeping the exception instead of rethrowing lets COM callers check the False result
            ' and then read ErrorMessage and ErrorTrace.
            _ex = ex
        Finally
            ' Dispose only releases this object's handle to the process. The launched program
            ' keeps running, and no exit code is collected.
            oProc.Dispose()
        End Try

    End Function


#End Region

End Class
