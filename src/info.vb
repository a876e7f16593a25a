Imports System.Xml

Public Class info

    Private Sub info_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            Dim swVersion As System.Version = My.Application.Info.Version

            ' Only major, minor and build are shown; the revision part is left out.
            Dim version As String = swVersion.Major & "." & swVersion.Minor & "." & swVersion.Build
            lblVersion.Text = My.Application.Info.Title & ", Version " & version
            lblCopyRight.Text = My.Application.Info.Copyright
            lblCustomerId.Text = My.Settings.customerId
            lblCustomerName.Text = My.Settings.customerName

            Dim licenseString As String = Globals.ThisAddIn.myHelpers.getDecryptedValue()
            ' The decrypted license is a '#'-separated string whose third field is converted
            ' implicitly to the expiry date; a missing field or unparsable date throws, so the
            ' license-days label is never filled.
            Dim expiresDay As Date = licenseString.Split(CChar("#"))(2)
            ' Whole days from today to expiry, e.g. an expiry ten days ahead gives 10; an expired
            ' license gives a negative count.
            Dim licenseDays As Long = DateDiff(DateInterval.Day, Date.Today, expiresDay)
            lblLicenseDays.Text = My.Resources.Resources.msgLicenseDaysShort & vbCrLf & CStr(licenseDays)

            ' The first field marks the key type; only the exact value "demo" appends the trial
            ' suffix.
            Dim keyType As String = Split(licenseString, "#")(0)
            If keyType = "demo" Then
                lblLicenseDays.Text = lblLicenseDays.Text & " (" & My.Resources.Resources.trialVersionName & ")"
            End If

        Catch ex As Exception

            Try
                ' Logging sits in its own Try so a failure while writing the log cannot escape the
                ' Load handler.
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch e2 As Exception
            End Try

        End Try

       
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start(Globals.ThisAddIn.myHelpers.getApplicationPath() & My.Resources.Resources.documentsPath & My.Resources.Resources.agreementName)
        Catch ex As Exception
            Try
                Globals.ThisAddIn.newLogWriter.writeEntry(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message, ex.StackTrace)
            Catch e2 As Exception
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Try

            Me.Cursor = Windows.Forms.Cursors.WaitCursor

            'First we check the actual version at the www
            Dim xmlDoc As New XmlDocument
            Dim productId As String = My.Resources.Resources.productID 'This is the Id for we enter in order to identify the product in the xml(s)

            Dim readerSettings As New XmlReaderSettings
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            ' The product id is appended to the URL so the server answers for this product; with
            ' DTD processing prohibited, a response containing a DTD throws and ends in the
            ' no-updates message.
            Using updateReader As XmlReader = XmlReader.Create(My.Settings.updateInfoUrl & productId, readerSettings)
                xmlDoc.Load(updateReader)
            End Using

            Dim updateNodes As XmlNode = xmlDoc.SelectSingleNode("updateInfo")

            If Not updateNodes Is Nothing Then

                ' A missing productId node throws and lands in the Catch; the request date is
                ' saved only when the answer belongs to this product.
                If updateNodes.SelectSingleNode("productId").InnerText = productId Then
                    My.Settings.lastUpdateInfoRequest = DateTime.Today
                    My.Settings.Save()

                    Dim versionStrings() As String = updateNodes.SelectSingleNode("actualVersion").InnerText.Split(CChar("."))
                    If versionStrings.Length > 1 Then
                        ' "2.1" becomes 2.1.0 and "2.1.5" becomes 2.1.5; non-numeric parts throw
                        ' into the Catch.
                        Dim uptoDateversion As New Version(CInt(versionStrings(0)), CInt(versionStrings(1)), If(versionStrings.Length > 2, CInt(versionStrings(2)), 0))
                        If uptoDateversion > My.Application.Info.Version Then
                            Dim updatefrm As New updateInfo(updateNodes.SelectSingleNode("url").InnerText)
                            updatefrm.ShowDialog()
                        Else
                            MsgBox(My.Resources.Resources.msgNoUpdates, MsgBoxStyle.Information, My.Application.Info.Title)
                        End If
                    Else
                        MsgBox(My.Resources.Resources.msgNoUpdates, MsgBoxStyle.Information, My.Application.Info.Title)
                    End If

                Else
                    MsgBox(My.Resources.Resources.msgNoUpdates, MsgBoxStyle.Information, My.Application.Info.Title)
                End If

            Else
                MsgBox(My.Resources.Resources.msgNoUpdates, MsgBoxStyle.Information, My.Application.Info.Title)
            End If


        Catch ex As Exception
            MsgBox(My.Resources.Resources.msgNoUpdates, MsgBoxStyle.Information, My.Application.Info.Title)
        Finally
            ' The dialog closes after every outcome, including after the modal update form is
            ' dismissed.
            Me.Close()
        End Try

    End Sub

End Class

Public Class logWriter

    ''' <summary>
    ''' Holds the log file stream for the writer's whole lifetime.
    ''' </summary>
    Private myListener As TextWriterTraceListener

    Public Sub New(ByVal fileName As String)

        Dim lastWriteTime As Date = DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - 1)

        Dim logFile As New IO.FileInfo(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & fileName)

        If logFile.Exists Then
            lastWriteTime = logFile.LastWriteTime
        Else
            lastWriteTime = Date.Today
        End If

        'We can use that to create a new log or appen to existing
        Dim logFS As IO.FileStream
        ' DateDiff counts day boundaries: a file last written Monday is appended to on Tuesday (1)
        ' but truncated on Wednesday (2); a missing file counts as today and is created by Append.
        If DateDiff(DateInterval.Day, lastWriteTime, Date.Now) > 1 Then
            logFS = New IO.FileStream(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & fileName, IO.FileMode.Create)
        Else
            logFS = New IO.FileStream(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & fileName, IO.FileMode.Append)
        End If

        myListener = New TextWriterTraceListener(logFS)

        Try
            ' A failed start marker is ignored so constructing the writer does not fail after the
            ' stream is open.
            myListener.WriteLine(vbCrLf & Date.Now & ": Start" & vbCrLf)
            myListener.Flush()
        Catch ex As Exception

        End Try

    End Sub

    Public Sub writeEntry(ByVal procedureName As String, ByVal errorMessage As String, ByVal stackTrace As String)
        Try
            ' The setting is read on every call, so switching it off stops entries without
            ' recreating the writer.
            If My.Settings.writeLogEntry Then
                myListener.WriteLine(Date.Now & ":" & procedureName & vbCrLf & vbTab & errorMessage & vbCrLf & vbTab & stackTrace)
                myListener.Flush()
            End If
        Catch
        End Try
    End Sub

End Class
