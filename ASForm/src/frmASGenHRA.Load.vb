Imports System
Imports System.AppDomain
Imports ADODB
Imports CategoryController
Imports CategoryController.Category
Imports System.Deployment.Application
Imports System.Drawing.Printing
Imports SOAnnotationChart.Patient_Chart
Imports Newtonsoft.Json
Imports System.IO
Imports SOAnnotationChart
Imports System.Drawing
Imports System.Drawing.Rectangle
Imports SOAnnotationChart.AnnotationList
Imports System.Drawing.Point
Imports ASForm.Patient_Chart
Imports System.Configuration.ConfigurationManager

Partial Public Class frmASGenHRA
    Inherits System.Windows.Forms.Form

#Region "Image Handling"

  ''' <summary>
  ''' The image is disposed on every path, including when no folder is open or the user answers No,
  ''' so callers must not use it after this call.
  ''' </summary>
  Public Sub AddNewImage(ByVal image As Image)
    ' The whole save, including the prompt, is skipped when no folder is open, and the method goes
    ' straight to disposing the image.
    If (g_ManagerApplication.AllFolders.Folder.IsOpen) Then
      Dim result = MessageBox.Show("Save Summary Image?", "Summary Image", MessageBoxButtons.YesNo)
      If result = DialogResult.Yes Then
        Dim TargetFolder As Object
        TargetFolder = g_ManagerApplication.AllFolders.Folder
        Dim NewImage As Object
        ' A blank IMAGE document is created first because its abslocation supplies the path prefix
        ' for the file name built below.
        NewImage = TargetFolder.Documents.Add("", "IMAGE", "", "")
        Dim ImageName As String = ""
        ' Repeats until no .jpg with this name exists, so an existing file is never overwritten;
        ' the name includes the current millisecond, so a later pass can produce a new name.
        Do
          Dim datenow As Long
          Dim dateHex As String
          ' The day part comes from stamp, while the millisecond comes from a second read of
          ' Date.Now, so the two parts can come from slightly different instants.
          Dim stamp As Date = Now
          ' The six-digit yyMMdd text is converted to a Long so that Hex can render it in base 16;
          ' for example, a value of 100000 renders as 186A0.
          datenow = Format(stamp, "yyMMdd")
          ' Hex does not zero-pad, so millisecond 5 adds "5" and millisecond 255 adds "FF", and
          ' names differ in length.
          dateHex = Hex(datenow) & Hex(Date.Now.Millisecond)

          ' The hex stamp is appended straight onto abslocation with no separator or extension;
          ' ".jpg" is added only where the file is tested and saved.
          ImageName = NewImage.abslocation & dateHex
        Loop Until File.Exists(ImageName & ".jpg") = False

        image.Save(ImageName & ".jpg", Imaging.ImageFormat.Jpeg)
        ' Source records this form's Key, which ties the saved image to the HRA document it came
        ' from.
        NewImage.source = "ASGENHRA Doc ID: " & Key
        NewImage.Type = "IMAGE"
        Dim FR As New FileInfo(ImageName & ".jpg")
        ' Location stores only the file name, without its directory.
        NewImage.Location = FR.Name
        NewImage.Descript = "Summary Image"
        ' Flush runs only after every property is set, so the stored record holds the final name,
        ' type and description.
        NewImage.Flush()
      End If
    End If
    image.Dispose()
  End Sub

  ''' <summary>
  ''' Returns the chunk size, which is 100 while at least 100 characters remain past i and otherwise
  ''' the remainder; e.g. length 250 and i 200 give 50.
  ''' </summary>
  Private Function determineIncrementAmount(i As Integer, stringLength As Integer)
    ' The test is strictly greater than, so exactly 100 remaining falls to the Else branch and
    ' still yields 100, as with length 300 and i 200. If i passes the length, the result is
    ' negative; for example, i 260 and length 250 give -10.
    If stringLength - i > 100 Then
      Return 100
    Else
      Return stringLength - i
    End If

  End Function

#End Region

#Region "Loading"

  ''' <summary>
  ''' Fills the form from the ASGENHRA row for Key, or sets up a blank record when NewDoc is True.
  ''' Radio groups hold the checked button's Text, so the button with that Text is checked again.
  ''' </summary>
  Private Sub loadForm()
    Dim command As New Command
    Dim CmdRst As Recordset
    Dim Visible_id As String = ""

    ' The manager is checked for Nothing before its folder is read. Visible_id stays empty when no
    ' folder is open and later serves as the fallback for a null patid.
    If Not (g_ManagerApplication Is Nothing) _
        AndAlso g_ManagerApplication.AllFolders.Folder.IsOpen Then
      Visible_id = g_ManagerApplication.AllFolders.Folder.Visible_id
      txtstudyid.Text = Visible_id
    End If

    If NewDoc = True Then
      ' A new document starts on the last diagram index for ASGENHRA. The argument 3 matches the
      ' default used when a stored row has no idiagram.
      setDiagramsOnChartControl(getLastDiagramIndex(3, "ASGENHRA"))
      defaultDateToToday()
      ' This replaces the folder's Visible_id set just above, so a new record always opens with
      ' the study prefix. The TextChanged handler then rebuilds the diagram header.
      txtstudyid.Text = mdlMain.studyIDPrefix
    Else
      command.ActiveConnection = gcn_SO
      ' Key is bound as a fixed-length char parameter of size 24 rather than joined into the SQL
      ' text.
      command.Parameters.Append(command.CreateParameter("DOC_ID", DataTypeEnum.adChar, ParameterDirectionEnum.adParamInput, 24, Key))
      command.CommandText = "select * from ASGENHRA where DOC_ID=?"
      CmdRst = command.Execute
      ' EOF here means no ASGENHRA row exists for Key.
      If Not CmdRst.EOF Then
        ' A null patid falls back to the folder's Visible_id, or to an empty value when no folder
        ' was open.
        txtstudyid.Text = StrNull(CmdRst.Fields("patid").Value, Visible_id)
        Dim datestring As String = DateNull(CmdRst.Fields("mdate").Value)
        ' The picker is checked and set only when a date is stored; otherwise it keeps the state
        ' it was given at construction.
        If Not String.IsNullOrEmpty(datestring) Then
          mtxtdate.Checked = True
          mtxtdate.Value = CDate(datestring)
        End If
        ddlExaminer1.Text = StrNull(CmdRst.Fields("exmnr1").Value, "")
        ' Check-box columns are assigned without StrNull, so each one must hold a non-null value
        ' that converts to Boolean.
        CheckBox10.Checked = CmdRst.Fields("rffhimmunc").Value
        CheckBox6.Checked = CmdRst.Fields("rffhhgw").Value
        CheckBox11.Checked = CmdRst.Fields("rffhcancer").Value
        ComboBox1.Text = StrNull(CmdRst.Fields("rffhcanloc").Value, "")
        ' Radio groups are stored as the Text of the chosen button, and checkByText maps the
        ' stored text back to a button.
        checkByText(CmdRst.Fields("asp").Value, rbaspyes, rbaspno, rbaspna)
        cbasppainord.Checked = CmdRst.Fields("asppainord").Value
        cbasplumprep.Checked = CmdRst.Fields("asplumprep").Value
        cbaspirritat.Checked = CmdRst.Fields("aspirritat").Value
        cbasppainbow.Checked = CmdRst.Fields("asppainbow").Value
        cbaspitching.Checked = CmdRst.Fields("aspitching").Value
        cbaspbleedin.Checked = CmdRst.Fields("aspbleedin").Value
        cbasppainras.Checked = CmdRst.Fields("asppainras").Value
        checkByText(CmdRst.Fields("respros").Value, rbresprosnor, rbresprosina, rbresprosabn, rbresprosabs)
        checkByText(CmdRst.Fields("darenrml").Value, rbdarenrmlye, rbdarenrmlno, rbdarenrmlna)
        cbdareanalpa.Checked = CmdRst.Fields("dareanalpa").Value
        cbdareindura.Checked = CmdRst.Fields("dareindura").Value
        cbdarewarty.Checked = CmdRst.Fields("darewarty").Value
        cbdareulcer.Checked = CmdRst.Fields("dareulcer").Value
        cbdaregranul.Checked = CmdRst.Fields("daregranul").Value
        cbdarehardma.Checked = CmdRst.Fields("darehardma").Value
        cbdarethicke.Checked = CmdRst.Fields("darethicke").Value
        cbdaresuspca.Checked = CmdRst.Fields("daresuspca").Value
        checkByText(CmdRst.Fields("ingnn").Value, rbingnnyes, rbingnnno, rbingnndnc)
        TextBox2.Text = StrNull(CmdRst.Fields("ingnnpald").Value, "")
        CheckBox12.Checked = CmdRst.Fields("ingnnpal").Value
        checkByText(CmdRst.Fields("hraad").Value, rbhraadyes, rbhraadno)
        cbhraadswell.Checked = CmdRst.Fields("hraadswell").Value
        cbhraadstool.Checked = CmdRst.Fields("hraadstool").Value
        cbhraadbleed.Checked = CmdRst.Fields("hraadbleed").Value
        cbhraadhemor.Checked = CmdRst.Fields("hraadhemor").Value
        cbhraadpaint.Checked = CmdRst.Fields("hraadpaint").Value
        cbhraadprola.Checked = CmdRst.Fields("hraadprola").Value
        cbhraaddiffu.Checked = CmdRst.Fields("hraaddiffu").Value
        checkByText(CmdRst.Fields("osigcf").Value, rbosigcfyes, rbosigcfno)
        ' Unlike their neighbours, this pair reads columns named with the control prefixes:
        ' cbosigcfbl here and rbosigcfbl on the next line.
        cbosigcfbl.Checked = CmdRst.Fields("cbosigcfbl").Value
        checkByText(CmdRst.Fields("rbosigcfbl").Value, rbosigcfbli, rbosigcfblp)
        cbosigcfhem.Checked = CmdRst.Fields("osigcfhem").Value
        checkByText(CmdRst.Fields("osigcfhemq").Value, rbosigcfhemi, rbosigcfhemp)
        cbosigcffis.Checked = CmdRst.Fields("osigcffis").Value
        checkByText(CmdRst.Fields("osigcffisq").Value, rbosigcffisi, rbosigcffisp)
        cbosigcffst.Checked = CmdRst.Fields("osigcffst").Value
        checkByText(CmdRst.Fields("osigcffstq").Value, rbosigcffsti, rbosigcffstp)
        cbosigcfscr.Checked = CmdRst.Fields("osigcfscr").Value
        checkByText(CmdRst.Fields("osigcfscrq").Value, rbosigcfscri, rbosigcfscrp)
        cbosigcfhsv.Checked = CmdRst.Fields("osigcfhsv").Value
        checkByText(CmdRst.Fields("osigcfhsvq").Value, rbosigcfhsvi, rbosigcfhsvp)
        cbosigcfexc.Checked = CmdRst.Fields("osigcfexc").Value
        checkByText(CmdRst.Fields("osigcfexcq").Value, rbosigcfexci, rbosigcfexcp)
        cbosigcfoth.Checked = CmdRst.Fields("osigcfoth").Value
        checkByText(CmdRst.Fields("osigcfothq").Value, rbosigcfothi, rbosigcfothp)
        ' The combo box numbers do not follow the column order, so pair each column with its
        ' control by reading each line rather than by sequence.
        ComboBox2.Text = StrNull(CmdRst.Fields("perdiinno").Value, "")
        ComboBox5.Text = StrNull(CmdRst.Fields("perdiinat").Value, "")
        ComboBox9.Text = StrNull(CmdRst.Fields("perdiinls").Value, "")
        ComboBox7.Text = StrNull(CmdRst.Fields("perdiinhs").Value, "")
        ComboBox11.Text = StrNull(CmdRst.Fields("perdiinca").Value, "")
        ComboBox3.Text = StrNull(CmdRst.Fields("perdiperno").Value, "")
        ComboBox4.Text = StrNull(CmdRst.Fields("perdiperat").Value, "")
        ComboBox8.Text = StrNull(CmdRst.Fields("perdiperls").Value, "")
        ComboBox6.Text = StrNull(CmdRst.Fields("perdiperhs").Value, "")
        ComboBox10.Text = StrNull(CmdRst.Fields("perdiperca").Value, "")
        ComboBox21.Text = StrNull(CmdRst.Fields("inoctinno").Value, "")
        ComboBox19.Text = StrNull(CmdRst.Fields("inoctinat").Value, "")
        ComboBox17.Text = StrNull(CmdRst.Fields("inoctinls").Value, "")
        ComboBox15.Text = StrNull(CmdRst.Fields("inoctinhs").Value, "")
        ComboBox13.Text = StrNull(CmdRst.Fields("inoctinca").Value, "")
        ComboBox20.Text = StrNull(CmdRst.Fields("inoctperno").Value, "")
        ComboBox18.Text = StrNull(CmdRst.Fields("inoctperat").Value, "")
        ComboBox16.Text = StrNull(CmdRst.Fields("inoctperls").Value, "")
        ComboBox14.Text = StrNull(CmdRst.Fields("inoctperhs").Value, "")
        ComboBox12.Text = StrNull(CmdRst.Fields("inoctperca").Value, "")
        checkByText(CmdRst.Fields("pinpfutr").Value, RadioButton1, RadioButton2, RadioButton7)
        CheckBox1.Checked = CmdRst.Fields("pirrabcyt").Value
        CheckBox2.Checked = CmdRst.Fields("pirrsymp").Value
        CheckBox3.Checked = CmdRst.Fields("pirrcanc").Value
        CheckBox4.Checked = CmdRst.Fields("pirrcondy").Value
        CheckBox5.Checked = CmdRst.Fields("pirrscree").Value
        ComboBox22.Text = StrNull(CmdRst.Fields("pirrabcyts").Value, "")
        ComboBox23.Text = StrNull(CmdRst.Fields("pirrsymps").Value, "")
        ComboBox24.Text = StrNull(CmdRst.Fields("pirrcancs").Value, "")
        CheckBox7.Checked = CmdRst.Fields("rffhmsm").Value
        CheckBox8.Checked = CmdRst.Fields("rffhptfa").Value
        ComboBox25.Text = StrNull(CmdRst.Fields("rffhimmuns").Value, "")
        ComboBox26.Text = StrNull(CmdRst.Fields("rffhhgws").Value, "")
        ComboBox27.Text = StrNull(CmdRst.Fields("rffhptfas").Value, "")
        CheckBox9.Checked = CmdRst.Fields("ordcyt").Value
        CheckBox15.Checked = CmdRst.Fields("ordhpv").Value
        CheckBox16.Checked = CmdRst.Fields("ordhis").Value
        CheckBox14.Checked = CmdRst.Fields("ordima").Value
        CheckBox13.Checked = CmdRst.Fields("ordrts").Value
        CheckBox17.Checked = CmdRst.Fields("ordscchla").Value
        CheckBox18.Checked = CmdRst.Fields("ordscgono").Value
        CheckBox19.Checked = CmdRst.Fields("ordschiv").Value
        CheckBox20.Checked = CmdRst.Fields("ordscgherp").Value
        CheckBox21.Checked = CmdRst.Fields("ordscsyph").Value
        CheckBox22.Checked = CmdRst.Fields("ordsctrich").Value
        CheckBox23.Checked = CmdRst.Fields("ordschpv").Value
        ComboBox30.Text = StrNull(CmdRst.Fields("ordimas").Value, "")
        ComboBox29.Text = StrNull(CmdRst.Fields("ordrtss").Value, "")
        ' Text and rich-text columns are assigned without StrNull, so these columns must be
        ' non-null for the String conversion to succeed.
        TextBox1.Text = CmdRst.Fields("exprocdec").Value
        txtaspother.Text = CmdRst.Fields("aspother").Value
        txtresprosspe.Text = CmdRst.Fields("resprosspe").Value
        txtdaredescri.Text = CmdRst.Fields("daredescri").Value
        txtdareother.Text = CmdRst.Fields("dareother").Value
        txtingnnspeci.Text = CmdRst.Fields("ingnnspeci").Value
        txthraadother.Text = CmdRst.Fields("hraadother").Value
        txtosigcfhemd.Text = CmdRst.Fields("osigcfhemd").Value
        txtosigcffisd.Text = CmdRst.Fields("osigcffisd").Value
        txtosigcffstd.Text = CmdRst.Fields("osigcffstd").Value
        txtosigcfscrd.Text = CmdRst.Fields("osigcfscrd").Value
        RichTextBox2.Text = CmdRst.Fields("piaddtnl").Value
        RichTextBox8.Text = CmdRst.Fields("rffhadin").Value
        txtosigcfbl.Text = CmdRst.Fields("txtosigcfb").Value
        txtosigcfhsvd.Text = CmdRst.Fields("osigcfhsvd").Value
        txtosigcfexcd.Text = CmdRst.Fields("osigcfexcd").Value
        txtosigcfothd.Text = CmdRst.Fields("osigcfothd").Value
        RichTextBox3.Text = CmdRst.Fields("sumclinimp").Value
        RichTextBox7.Text = CmdRst.Fields("otherinf").Value
        TextBox3.Text = CmdRst.Fields("perdino").Value
        TextBox4.Text = CmdRst.Fields("perdiat").Value
        TextBox6.Text = CmdRst.Fields("perdils").Value
        TextBox5.Text = CmdRst.Fields("perdihs").Value
        TextBox7.Text = CmdRst.Fields("perdica").Value
        TextBox12.Text = CmdRst.Fields("inoctno").Value
        TextBox11.Text = CmdRst.Fields("inoctat").Value
        TextBox10.Text = CmdRst.Fields("inoctls").Value
        TextBox9.Text = CmdRst.Fields("inocths").Value
        TextBox8.Text = CmdRst.Fields("inoctca").Value
        RichTextBox1.Text = CmdRst.Fields("perdinoa").Value
        RichTextBox4.Text = CmdRst.Fields("ordddtnl").Value
        ' A null idiagram becomes "3" and is converted to Integer, so a record without a stored
        ' index opens on diagram 3.
        Dim dgindex As Integer = StrNull(CmdRst.Fields("idiagram").Value, "3")
        ' The index is kept in _diagramIndex so that Button1 can reopen the lesion input form on
        ' the same diagram.
        _diagramIndex = dgindex
        setDiagramsOnChartControl(dgindex)
        ' The annotation JSON is read from this row's annotation column for the given Key and then
        ' loaded into the chart control held by this form.
        Dim serilizedAnnotations As soa2Info = LoadAndFixAnnotationsFromDBToFile(CmdRst, "ASGENHRA", Key, "annotation")
        SOAnnotationChartControl1.setSerializedAnnotations(serilizedAnnotations.JSONAnnotations, False, False)
        ' Cytology fields are fetched separately by Key rather than read from this recordset.
        SOAnnotationChartControl1.setCytologyFields(AllAnnotationsDAL.getCytologyFields(Key))
      Else
        MsgBox("Record cannot be found!", MsgBoxStyle.Exclamation)
        ' Close does not stop this method, so execution continues and the recordset below is still
        ' closed.
        Me.Close()
      End If
      ' The recordset is closed on both the found and not-found paths, but only in this branch,
      ' because only this branch opened it.
      CmdRst.Close()
    End If
  End Sub

  ''' <summary>Checks the button whose Text is the stored value; none when it matches no button.</summary>
  Private Sub checkByText(ByVal value As Object, ByVal ParamArray buttons() As RadioButton)
    ' Every button in the list is assigned, so a previously checked button is cleared even when no
    ' Text matches.
    For Each rb As RadioButton In buttons
      ' Null values go through StrNull before the comparison, and the match is made on the
      ' button's full Text.
      rb.Checked = (rb.Text = StrNull(value, ""))
    Next
  End Sub

#End Region

End Class
