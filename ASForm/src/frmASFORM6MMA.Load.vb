' Fills the form when it opens and files summary images in the open folder. On Load it restores
' the window's size and position and sets up the date picker, radio buttons and drop-downs. Then
' loadForm either prepares a blank record or copies a stored ASFORM6MMA row, found by Key, into
' the controls and restores the chart diagram and annotations. AddNewImage asks before saving an
' image as a JPEG document in the open folder, and disposes the image afterwards. Both loadForm
' and AddNewImage rely on the shared connection gcn_SO and the global g_ManagerApplication.
Imports ASForm.mdlMain
Imports System.Data.OleDb
Imports System.IO
Imports ADODB
Imports System.Drawing.Printing
Imports ASFormValidator
Imports SOCommonValidation
Imports SOAnnotationChart

Partial Public Class frmASFORM6MMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the chunk size from position i: stringLength - i, but never more than 100. For
    ''' example, length 250 from i = 100 gives 100 (150 is over 100), and from i = 200 gives 50. The
    ''' initial -1 is always overwritten, so an i beyond stringLength yields a negative result. The
    ''' function has no As clause, so it returns Object.
    ''' </summary>
    Private Function determineIncrementAmount(ByVal i As Integer, ByVal stringLength As Integer)
        Dim incrementAmount As Object = -1
        If stringLength - i > 100 Then
            incrementAmount = 100
        Else
            incrementAmount = stringLength - i
        End If
        Return incrementAmount
    End Function

    ''' <summary>
    ''' Takes ownership of image. It is disposed on every path, whether or not a folder is open and
    ''' whichever button is pressed, so callers must not use it after this call.
    ''' </summary>
    Public Sub AddNewImage(ByVal image As Image)
        If g_ManagerApplication.AllFolders.Folder.IsOpen Then
            Dim result As DialogResult = MessageBox.Show("Save Summary Image?",
                                           "Summary Image",
                                           MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                Dim currentfolder = g_ManagerApplication.AllFolders.Folder
                ' The document record is created only after the user confirms, and before its file
                ' name is chosen; its fields are filled in and flushed below.
                Dim doc = currentfolder.Documents.Add("", "IMAGE", "", "")
                Dim path As String = ""
                Dim docname As String
                Dim appendString As String
                Dim textIdTImeStampInt As Long
                Dim fileExists As Boolean
                ' Builds a name from today's yyMMdd value, read as a number and written in hex,
                ' plus the current millisecond in hex (255 gives "FF"). It repeats until no .jpg
                ' with that name exists, so a clash waits until the millisecond changes.
                Do
                    Dim textIdTImeStampString As String
                    Dim textIdTImeStamp As Date = Now
                    textIdTImeStampInt = Format(textIdTImeStamp, "yyMMdd")
                    textIdTImeStampString = Hex(textIdTImeStampInt)
                    appendString = Hex(Date.Now.Millisecond)
                    docname = textIdTImeStampString & appendString
                    ' The name is appended to abslocation directly, with no separator added here.
                    path = doc.abslocation & docname
                    fileExists = File.Exists(path & ".jpg")
                Loop While fileExists = True
                image.Save(path & ".jpg", Imaging.ImageFormat.Jpeg)
                doc.source = "ASFORM6MMA Doc ID: " & Key
                doc.Type = "IMAGE"
                ' Location stores only the file name with its .jpg extension, not the full path;
                ' the folder comes from the document's abslocation.
                Dim fInfo As New FileInfo(path & ".jpg")
                doc.Location = fInfo.Name
                doc.Descript = "Summary Image"
                doc.Flush()
            End If
        End If
        image.Dispose()
    End Sub



    ''' <summary>
    ''' Uses the open folder's Visible_id as the default study id. A new document replaces it with
    ''' studyIDPrefix. An existing record keeps its stored studyid and falls back to Visible_id only
    ''' when the column is Null.
    ''' </summary>
    Private Sub loadForm()
        Dim command As New Command
        Dim CmdRst As Recordset
        Dim currentfolder As Object
        Dim Visible_id As String = ""

        If Not (g_ManagerApplication Is Nothing) _
                AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
            currentfolder = g_ManagerApplication.AllFolders.Folder
            Visible_id = currentfolder.Visible_id
            txtstudyid.Text = Visible_id
        End If

        If NewDoc = True Then
            CmdRst = New Recordset
            ' This sets client-side cursors on the shared connection itself, so it also affects
            ' recordsets opened later on gcn_SO.
            gcn_SO.CursorLocation = CursorLocationEnum.adUseClient
            ' The table is opened directly rather than through a query.
            CmdRst.Open("ASFORM6MMA", gcn_SO, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, CommandTypeEnum.adCmdTable)
            Dim lastDiagramIndex As Integer = getLastDiagramIndex(3, "ASFORM6MMA")
            setDiagramsOnChartControl(lastDiagramIndex)
            defaultDateToToday()
            txtstudyid.Text = mdlMain.studyIDPrefix
        Else
            command.ActiveConnection = gcn_SO
            ' Key is bound as a 24-character fixed-length input parameter to the ? placeholder
            ' below, so it is never spliced into the SQL text.
            command.Parameters.Append(command.CreateParameter("DOC_ID", DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, 24, Key))

            command.CommandText = "select * from ASFORM6MMA where DOC_ID=?"
            CmdRst = command.Execute
            ' A missing row shows a message and closes the form. CmdRst.Close at the end of the
            ' method still runs in that case.
            If Not CmdRst.EOF Then
                txtstudyid.Text = StrNull(CmdRst.Fields("studyid").Value, Visible_id)
                Dim datestring As String
                datestring = DateNull(CmdRst.Fields("mdate").Value)
                ' The date picker is ticked and set only when a date is stored. Otherwise it keeps
                ' the state it had before this method ran.
                If Not String.IsNullOrEmpty(datestring) Then
                    mtxtdate.Checked = True
                    mtxtdate.Value = CDate(datestring)
                End If

                txtVisitNumber.Text = StrNull(CmdRst.Fields("visitnum").Value, "")
                ' From here on, columns are assigned without the StrNull fallback. Each must hold
                ' a value that converts to Boolean for Checked or to String for Text. A pair such
                ' as rbrtnhsily/rbrtnhsiln stores one flag per radio button, not a single answer.
                rbrtnhsily.Checked = CmdRst.Fields("rbrtnhsily").Value
                rbrtnhsiln.Checked = CmdRst.Fields("rbrtnhsiln").Value
                txtrtnhsil.Text = CmdRst.Fields("txtrtnhsil").Value
                rbrtyhsily.Checked = CmdRst.Fields("rbrtyhsily").Value
                rbrtyhsiln.Checked = CmdRst.Fields("rbrtyhsiln").Value
                rbrhpvvy.Checked = CmdRst.Fields("rbrhpvvy").Value
                rbrhpvvn.Checked = CmdRst.Fields("rbrhpvvn").Value
                rbanswaby.Checked = CmdRst.Fields("rbanswaby").Value
                rbanswabn.Checked = CmdRst.Fields("rbanswabn").Value
                txtanswab.Text = CmdRst.Fields("txtanswab").Value
                rbaspy.Checked = CmdRst.Fields("rbaspy").Value
                rbaspn.Checked = CmdRst.Fields("rbaspn").Value
                rbaspna.Checked = CmdRst.Fields("rbaspna").Value
                chasppord.Checked = CmdRst.Fields("chasppord").Value
                chaspitch.Checked = CmdRst.Fields("chaspitch").Value
                chasplure.Checked = CmdRst.Fields("chasplure").Value
                chasppdras.Checked = CmdRst.Fields("chasppdras").Value
                chaspirrit.Checked = CmdRst.Fields("chaspirrit").Value
                chaspbleed.Checked = CmdRst.Fields("chaspbleed").Value
                chasppdbm.Checked = CmdRst.Fields("chasppdbm").Value
                chaspother.Checked = CmdRst.Fields("chaspother").Value
                txtaspoth.Text = CmdRst.Fields("txtaspoth").Value
                rbdny.Checked = CmdRst.Fields("rbdny").Value
                rbdnn.Checked = CmdRst.Fields("rbdnn").Value
                rbdnna.Checked = CmdRst.Fields("rbdnna").Value
                chdnap.Checked = CmdRst.Fields("chdnap").Value
                chdnwn.Checked = CmdRst.Fields("chdnwn").Value
                chdnthick.Checked = CmdRst.Fields("chdnthick").Value
                chdnfpod.Checked = CmdRst.Fields("chdnfpod").Value
                chdnindur.Checked = CmdRst.Fields("chdnindur").Value
                chdnulcfis.Checked = CmdRst.Fields("chdnulcfis").Value
                chdnsfc.Checked = CmdRst.Fields("chdnsfc").Value
                chdnother.Checked = CmdRst.Fields("chdnother").Value
                chdngran.Checked = CmdRst.Fields("chdngran").Value
                chdnhm.Checked = CmdRst.Fields("chdnhm").Value
                chdnpabn.Checked = CmdRst.Fields("chdnpabn").Value
                txtdnfpod.Text = CmdRst.Fields("txtdnfpod").Value
                txtdnother.Text = CmdRst.Fields("txtdnother").Value
                rbinny.Checked = CmdRst.Fields("rbinny").Value
                rbinnn.Checked = CmdRst.Fields("rbinnn").Value
                rbinndnc.Checked = CmdRst.Fields("rbinndnc").Value
                txtinnoth.Text = CmdRst.Fields("txtinnoth").Value
                rbhrapy.Checked = CmdRst.Fields("rbhrapy").Value
                rbhrapn.Checked = CmdRst.Fields("rbhrapn").Value
                rbhraay.Checked = CmdRst.Fields("rbhraay").Value
                rbhraan.Checked = CmdRst.Fields("rbhraan").Value

                cbhraasw.Checked = CmdRst.Fields("cbhraasw").Value
                cbhraadif.Checked = CmdRst.Fields("cbhraadif").Value
                cbhraaputt.Checked = CmdRst.Fields("cbhraaputt").Value
                cbhraapro.Checked = CmdRst.Fields("cbhraapro").Value
                cbhraahem.Checked = CmdRst.Fields("cbhraahem").Value
                cbhraasto.Checked = CmdRst.Fields("cbhraasto").Value
                cbhraable.Checked = CmdRst.Fields("cbhraable").Value
                cbhraaoth.Checked = CmdRst.Fields("cbhraaoth").Value
                txthraaoth.Text = CmdRst.Fields("txthraaoth").Value

                ' Each item in this group is stored as a check box, two radio buttons and a text
                ' box, and all four are restored together.
                rbosfy.Checked = CmdRst.Fields("rbosfy").Value
                rbosfn.Checked = CmdRst.Fields("rbosfn").Value
                chosfble.Checked = CmdRst.Fields("chosfble").Value
                rbosfblei.Checked = CmdRst.Fields("rbosfblei").Value
                rbosfblep.Checked = CmdRst.Fields("rbosfblep").Value
                txtosfble.Text = CmdRst.Fields("txtosfble").Value
                chosfinf.Checked = CmdRst.Fields("chosfinf").Value
                rbosfinfi.Checked = CmdRst.Fields("rbosfinfi").Value
                rbosfinfp.Checked = CmdRst.Fields("rbosfinfp").Value
                txtosfinf.Text = CmdRst.Fields("txtosfinf").Value
                chosfhem.Checked = CmdRst.Fields("chosfhem").Value
                rbosfhemi.Checked = CmdRst.Fields("rbosfhemi").Value
                rbosfhemp.Checked = CmdRst.Fields("rbosfhemp").Value
                txtosfhem.Text = CmdRst.Fields("txtosfhem").Value
                chosffi.Checked = CmdRst.Fields("chosffi").Value
                rbosffii.Checked = CmdRst.Fields("rbosffii").Value
                rbosffip.Checked = CmdRst.Fields("rbosffip").Value
                txtosffi.Text = CmdRst.Fields("txtosffi").Value
                chosffis.Checked = CmdRst.Fields("chosffis").Value
                rbosffisi.Checked = CmdRst.Fields("rbosffisi").Value
                rbosffisp.Checked = CmdRst.Fields("rbosffisp").Value
                txtosffis.Text = CmdRst.Fields("txtosffis").Value
                chosfsc.Checked = CmdRst.Fields("chosfsc").Value
                rbosfsci.Checked = CmdRst.Fields("rbosfsci").Value
                rbosfscp.Checked = CmdRst.Fields("rbosfscp").Value
                txtosfsc.Text = CmdRst.Fields("txtosfsc").Value
                chosfhsv.Checked = CmdRst.Fields("chosfhsv").Value
                rbosfhsvi.Checked = CmdRst.Fields("rbosfhsvi").Value
                rbosfhsvp.Checked = CmdRst.Fields("rbosfhsvp").Value
                txtosfhsv.Text = CmdRst.Fields("txtosfhsv").Value
                chosfexc.Checked = CmdRst.Fields("chosfexc").Value
                rbosfexci.Checked = CmdRst.Fields("rbosfexci").Value
                rbosfexcp.Checked = CmdRst.Fields("rbosfexcp").Value
                txtosfexc.Text = CmdRst.Fields("txtosfexc").Value
                chosfoth.Checked = CmdRst.Fields("chosfoth").Value
                rbosfothi.Checked = CmdRst.Fields("rbosfothi").Value
                rbosfothp.Checked = CmdRst.Fields("rbosfothp").Value
                txtosfoth.Text = CmdRst.Fields("txtosfoth").Value

                rbcssfcy.Checked = CmdRst.Fields("rbcssfcy").Value
                rbcssfcn.Checked = CmdRst.Fields("rbcssfcn").Value
                rbcsbpy.Checked = CmdRst.Fields("rbcsbpy").Value
                rbcsbpn.Checked = CmdRst.Fields("rbcsbpn").Value
                rbcsbpna.Checked = CmdRst.Fields("rbcsbpna").Value

                rbcsphsily.Checked = CmdRst.Fields("rbcsphsily").Value
                rbcsphsiln.Checked = CmdRst.Fields("rbcsphsiln").Value
                rbcsnhsily.Checked = CmdRst.Fields("rbcsnhsily").Value
                rbcsnhsiln.Checked = CmdRst.Fields("rbcsnhsiln").Value


                rbpiy.Checked = CmdRst.Fields("rbpiy").Value
                rbpin.Checked = CmdRst.Fields("rbpin").Value
                txtpiwhy.Text = CmdRst.Fields("txtpiwhy").Value
                rbcondy.Checked = CmdRst.Fields("rbcondy").Value
                rbcondn.Checked = CmdRst.Fields("rbcondn").Value
                ' Spaces are trimmed so padding around the stored value does not stop the text
                ' from matching a drop-down entry.
                ddlExaminer1.Text = CmdRst.Fields("exmnr1").Value.ToString.Trim
                ' A Null idiagram becomes "3", and the string is converted implicitly to Integer.
                ' The index is also kept in _diagramIndex for use elsewhere in the class.
                Dim dgindex As Integer = StrNull(CmdRst.Fields("idiagram").Value, "3")
                _diagramIndex = dgindex
                ' The diagram is applied to the chart before the annotations are loaded onto it.
                setDiagramsOnChartControl(dgindex)
                Dim serilizedAnnotations As soa2Info
                ' Reads the "annotation" column of this row for this Key. Its JSON is then handed
                ' to the chart control.
                serilizedAnnotations = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASFORM6MMA", Key, "annotation")
                SOAnnotationChartControl1.setSerializedAnnotations(serilizedAnnotations.JSONAnnotations, False, False)
                ' Cytology fields are fetched separately by Key rather than from this recordset.
                SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))

            Else
                MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
                Me.Close()
            End If
        End If
        ' Runs for new documents, found records and missing records alike, releasing the recordset
        ' opened in whichever branch ran.
        CmdRst.Close()
    End Sub

    ''' <summary>
    ''' The order matters. Radio buttons and drop-downs are built before loadForm sets their values.
    ''' Focus goes to the study id only after loadForm has filled it.
    ''' </summary>
    Private Sub frmASFORM6MMA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AlnoRix.SizePositionRetainer.loadSizePosition(Me)
        DateTimePickerControlFix.dateTimePickerFix(Me, mtxtdate, mdlMain.shortDateFormat)
        buildRBControls()
        initDropDowns()
        loadForm()
        startOnStudyID()

    End Sub


    Private Sub startOnStudyID()
        txtstudyid.Select()
        ' Puts the caret at the end of the text, after the prefix or the stored id, with nothing
        ' selected, so typing appends rather than replaces.
        txtstudyid.Select(txtstudyid.TextLength, 0)
    End Sub

End Class
