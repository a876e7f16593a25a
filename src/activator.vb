Imports System.Xml

''' <summary>
''' Form that shows the current license state and lets the user activate a license key. The
''' constructor receives the authorization flag and the remaining days, Load fills the labels from
''' these and from the stored settings value, and the activate button queries the licensing server
''' and saves the result to the settings.
''' </summary>
Public Class activator
    Private mIncorrectUser As Boolean  'True wenn der Benutzer nicht autorisiert ist
    Private mLicensDays As Long  'Anzahl der Einsatztage der zugewiesenen Lizenz
    ''' <summary>
    ''' Starts as "demo" and is replaced in Load by the first "#"-separated part of the decrypted
    ''' stored value. btnActivate_Click compares it with "demo" to decide whether the stored license
    ''' data may be overwritten.
    ''' </summary>
    Private mVersion As String = "demo"

    ''' <summary>
    ''' Holds the values read from one server reply during an activation attempt.
    ''' </summary>
    Private Structure customerInfo
        Public licenseDate As Date
        Public customerId As String
        Public customerName As String
        Public message As String
    End Structure

#Region "Konstruktor"
    Public Sub New(ByVal incorrectUser As Boolean, ByVal licensedays As Long)
        MyBase.New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.mIncorrectUser = incorrectUser
        ' Negative day counts are clamped, so mLicensDays is never below zero after construction;
        ' -5 becomes 0, while 0 and 12 stay unchanged.
        If licensedays > -1 Then
            Me.mLicensDays = licensedays
        Else
            Me.mLicensDays = 0
        End If
    End Sub
#End Region

    Private Sub activator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lblStatus.Text = ""
        Me.lblMessage.Text = ""
        ' Activation stays disabled until TextBox1 contains text, as TextBox1_TextChanged enables
        ' it.
        Me.btnActivate.Enabled = False

        Dim myString As String
        Try
            myString = Globals.ThisAddIn.myHelpers.getDecryptedValue()
            ' While the stored value still equals the start value, the version counts as demo and
            ' the decrypted string is ignored. Otherwise the part before the first "#" is used, so
            ' a value such as "full#PC1#..." gives "full". If decryption throws, mVersion keeps
            ' its initial "demo".
            If My.Settings.value <> My.Settings.startVersionValue Then
                Me.mVersion = Split(myString, "#")(0)
            Else
                Me.mVersion = "demo"
            End If
        Catch ex As Exception
            ' The error is shown and logged, and a failing log writer is swallowed so that Load
            ' still reaches the label block below.
            Me.lblStatus.Text = ex.Message
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex_ As Exception

            End Try
        End Try

        Try
            If Me.mIncorrectUser = True Then
                Me.lblLicensState.Text = My.Resources.msgNoLicense
            Else
                Me.lblLicensState.Text = My.Resources.msgLicenseDays & vbNewLine & Me.mLicensDays.ToString
                'Hinzufügen der Information Demoversion
                If Me.mVersion = "demo" Then
                    Me.lblLicensState.Text += " (" & My.Resources.trialVersionName & ")"
                    ' The demo hint appears below 30 days and the prolongation hint below 31 days.
                    ' With exactly 30 days, a full version shows its hint but a demo does not.
                    If Me.mLicensDays < 30 Then
                        Me.lblMessage.Text = My.Resources.msgInfoShopDemo
                    End If
                Else
                    If Me.mLicensDays < 31 Then
                        Me.lblMessage.Text = My.Resources.msgInfoShopProlongation
                    End If
                End If
            End If
        Catch ex As Exception
            Me.lblLicensState.Text = ex.Message
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex_ As Exception

            End Try
        End Try

    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Try
            Dim myEncoder As qsEncoder = New qsEncoder
            Dim doc = New XmlDocument
            Dim GetInfoUri As String
            Dim myCustomerInfo As customerInfo
            Dim licStatus As String = ""
            Dim elemProductInfo As XmlNode
            Dim licDays As Long

            Me.lblStatus.Text = My.Resources.msgConnecting
            GetInfoUri = My.Settings.licensingQueryString 'Neu-Query-String für die Abfrage des Servers
            ' The key and the computer name are escaped, so a key of "AB 12" is sent as
            ' "?lic=AB%2012". The product ID is appended as it stands.
            GetInfoUri = GetInfoUri & "?lic=" & Uri.EscapeDataString(TextBox1.Text)
            GetInfoUri = GetInfoUri & "&pro=" & My.Resources.productID.ToString
            GetInfoUri = GetInfoUri & "&com=" & Uri.EscapeDataString(My.Computer.Name)
            Dim readerSettings As New XmlReaderSettings
            ' With DTD processing prohibited, a reply that contains a document type definition
            ' raises an XmlException, which the first handler below reports.
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            Using reader As XmlReader = XmlReader.Create(GetInfoUri, readerSettings)
                doc.Load(reader)
            End Using
            Me.lblStatus.Text = My.Resources.msgConnected

            'Rücklesen der allgemeinen Kundendaten
            myCustomerInfo.customerId = doc.SelectSingleNode("info/customerId").InnerText
            myCustomerInfo.customerName = doc.SelectSingleNode("info/customerName").InnerText

            'Rücklesen der Informationen zum korrekten Produkt
            elemProductInfo = doc.SelectSingleNode("info/product[productId='" & My.Resources.productID.ToString & "']")

            If elemProductInfo IsNot Nothing Then
                'Produktinformationen sind vorhanden und werden ausgewertet
                Dim machineName As String = My.Computer.Name
                Dim licenseState As String = ""
                myCustomerInfo.message = elemProductInfo.SelectSingleNode("message").InnerText
                ' CDate parses the server text using the current culture.
                myCustomerInfo.licenseDate = CDate(elemProductInfo.SelectSingleNode("licenseDate").InnerText)
                'Prüfen ob eine gültige Lizenz vorhanden ist
                If myCustomerInfo.message = "not valid license" Then
                    licenseState = My.Resources.msgLicenseEnded
                    Me.lblStatus.Text += vbNewLine & licenseState
                    Exit Sub
                End If

                ' Counts whole days from today to the license date: a date 45 days ahead gives 45,
                ' and a past date gives a negative count.
                licDays = DateDiff(DateInterval.Day, Today, myCustomerInfo.licenseDate)
                ' Stored data is replaced only when the server grants more days than currently
                ' known or when the version is still demo. For example, with 20 known days and 10
                ' from the server, a full version keeps both its settings and its 20 days.
                If licDays > Me.mLicensDays Or Me.mVersion = "demo" Then
                    Me.mLicensDays = licDays
                    ' Writes the stored value as "full#machineName#licenseDate", which Load later
                    ' splits on "#" to read the version.
                    Dim value As String = myEncoder.encrypt("full" & "#" & machineName & "#" & myCustomerInfo.licenseDate)
                    My.Settings.value = value
                    My.Settings.customerName = myCustomerInfo.customerName
                    My.Settings.customerId = myCustomerInfo.customerId
                    My.Settings.Save()
                End If

                Me.btnActivate.Enabled = False
                ' Negative counts are clamped before being displayed and published to the add-in.
                If mLicensDays < 0 Then mLicensDays = 0
                Me.lblLicensState.Text = My.Resources.msgLicenseDaysShort & vbNewLine _
                & CStr(mLicensDays)
                Globals.ThisAddIn.globalLicenseDays = mLicensDays

                'Anpassung der Maske für Demo und Vollversion
                Dim encryptValue As String = ""
                ' Reads the stored value again after a possible save, so the trial suffix reflects
                ' what is actually stored rather than mVersion.
                Dim licenceString As String = Globals.ThisAddIn.myHelpers.getDecryptedValue()
                encryptValue = Split(licenceString, "#")(0)
                If encryptValue = "demo" Then
                    Me.lblLicensState.Text = Me.lblLicensState.Text & " (" & My.Resources.trialVersionName & ")"
                End If

                ' The restart message is shown only when the form was opened for an unauthorized
                ' user.
                If mIncorrectUser = True Then
                    Me.lblStatus.Text = My.Resources.msgRestart
                Else
                    Me.lblStatus.Text = My.Resources.msgClosedConnection
                End If

                Select Case myCustomerInfo.message
                    Case "valid license"
                        licStatus = My.Resources.msgValidLicense
                    Case "new license"
                        licStatus = My.Resources.msgValidLicense
                    Case "not valid license"
                        licStatus = My.Resources.msgEndingLicense
                End Select
                Me.lblStatus.Text += vbNewLine & licStatus

                ' Only a valid or new license sets showInfo and closes the form; in every other
                ' case the form stays open showing the status.
                If myCustomerInfo.message = "valid license" Or myCustomerInfo.message = "new license" Then
                    Globals.ThisAddIn.showInfo = True
                    Me.Close()
                End If
            Else
                Me.lblStatus.Text = My.Resources.msgNoLicenseForCustomer
            End If
        Catch ex As XmlException
            ' An unparsable reply, or one that contains a DTD, is reported as "no license for
            ' customer" instead of as an internal error.
            Me.lblStatus.Text = My.Resources.msgError & vbNewLine & My.Resources.msgNoLicenseForCustomer
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex_ As Exception

            End Try

        Catch ex As Exception
            ' Any other failure shows the message and resets showInfo. Each step is wrapped
            ' separately so that logging errors cannot escape the handler.
            Me.lblStatus.Text = My.Resources.msgInternalError & vbNewLine & ex.Message
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex_ As Exception

            End Try
            Try
                Globals.ThisAddIn.showInfo = False
            Catch ex_ As Exception
                Try
                    Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex_.Message, ex_.StackTrace)
                Catch ex__ As Exception

                End Try

            End Try
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Finally closes the form even if setting showInfo fails.
            Globals.ThisAddIn.showInfo = False
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch ex_ As Exception

            End Try
        Finally
            Me.Close()
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The button is enabled exactly while the text box is non-empty, so clearing the key
        ' disables it again.
        Me.btnActivate.Enabled = CBool(Me.TextBox1.TextLength > 0)
    End Sub
End Class
