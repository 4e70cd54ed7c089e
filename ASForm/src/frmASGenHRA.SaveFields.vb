Imports SOAnnotationChart
Imports System.Runtime.CompilerServices
Imports ADODB
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.text
Imports System.Math
Imports SOAnnotationChart.AnnotationChartControl
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class frmASGenHRA
    Inherits Form

    'used to update a document record in the database
    Public Function UpdateDoc(ByVal rsData As RecordsetClass) As Boolean
        ' Each column of the ASGENHRA row whose doc_id equals Key is written by its own UPDATE,
        ' and the row must already exist for any of them to change anything. The method returns
        ' True when every write goes through, and False after showing the exception.
        Try
            ' Stores the chart's current diagram index in the user's settings under ASForm,
            ' ASGENHRA, LastDiagramIndex, where getLastDiagramIndex reads it back as a default. It
            ' runs before any database write, so it is kept even if a later write fails.
            setLastDiagramIndex(SOAnnotationChartControl1.getDiagramIndex, "ASGENHRA")
            ' Runs before any control is read, so every value written below is the control as
            ' clearDisabledFields leaves it.
            RBController.clearDisabledFields(Controls)
            Dim strSQL As String = ""
            ' One timestamp, taken once, feeds changedate, changetime and createdttm, so the three
            ' agree to the second even though each goes in its own statement.
            Dim dtNow As DateTime = System.DateTime.Now
            'updates the date of latest change to this document
            strSQL = "UPDATE ASGENHRA SET changedate=DATE(" & dtNow.Year.ToString() & "," & dtNow.Month.ToString() & "," & dtNow.Day.ToString() & ") WHERE doc_id=[" & Key & "]"
            ' Each statement is sent through gcn_SO as soon as it is built, with no transaction
            ' around them. If one throws, the columns written before it keep their new values and
            ' the later ones keep their old values.
            gcn_SO.Execute(strSQL)
            'updates the date of latest change to this document
            strSQL = "UPDATE ASGENHRA SET changetime=[" & dtNow.ToString("HH:mm:ss") & "] WHERE doc_id=[" & Key & "]"
            ' changetime is stored as text in 24-hour form inside the [ ] string delimiters, so
            ' 9:05:07 PM is written as [21:05:07].
            gcn_SO.Execute(strSQL)
            'updates the database with the creation date of this document
            strSQL = "UPDATE ASGENHRA SET createdttm=DATETIME(" & dtNow.Year.ToString() & "," & dtNow.Month.ToString() & "," & dtNow.Day.ToString() & "," & dtNow.Hour.ToString() & "," & dtNow.Minute.ToString() & "," & dtNow.Second.ToString() & ") WHERE doc_id=[" & Key & "]"
            ' The statement is always built, but it runs only when NewDoc is set, as AddDocument
            ' does for a new document; a document opened through OpenDocument keeps its creation
            ' stamp.
            If NewDoc Then gcn_SO.Execute(strSQL)
            'Updating the values for this document
            strSQL = "UPDATE ASGENHRA SET patid = [" & sanitize(txtstudyid.Text) & "] WHERE doc_id=[" & Key & "]"
            ' Square brackets delimit a Visual FoxPro string. sanitize turns each "]" into
            ' "]+']'+[", so the text a]b is sent as [a]+']'+[b], and the database joins the three
            ' pieces back into a]b.
            gcn_SO.Execute(strSQL)
            ' getUpdateDateString supplies both the date literal and the WHERE clause, so nothing
            ' is appended here. Text that Date.TryParse rejects under the current culture,
            ' including a blank mask, is written as the empty date {}.
            strSQL = "UPDATE ASGENHRA SET mdate = " + getUpdateDateString(mtxtdate.Text, Key, False)
            gcn_SO.Execute(strSQL)
            ' A check box is written as a FoxPro logical. Checked.ToString gives "True" or
            ' "False", Substring(0, 1) keeps T or F, and the column is set to (.T.) or (.F.).
            strSQL = "UPDATE ASGENHRA SET rffhimmunc = (." & CheckBox10.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rffhhgw = (." & CheckBox6.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rffhcancer = (." & CheckBox11.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' The combo's Text is stored, not its selected index, so a value typed outside the
            ' list is written exactly as typed.
            strSQL = "UPDATE ASGENHRA SET rffhcanloc = [" & sanitize(ComboBox1.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' A radio group is stored as the caption of the first checked button, in the order
            ' tested here, or as an empty string when none is checked. Changing a button's Text
            ' therefore changes the value written.
            strSQL = "UPDATE ASGENHRA SET asp = [" & If(rbaspyes.Checked, rbaspyes.Text, If(rbaspno.Checked, rbaspno.Text, If(rbaspna.Checked, rbaspna.Text, ""))) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET asppainord = (." & cbasppainord.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET asplumprep = (." & cbasplumprep.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET aspirritat = (." & cbaspirritat.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET asppainbow = (." & cbasppainbow.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET aspitching = (." & cbaspitching.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET aspbleedin = (." & cbaspbleedin.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET asppainras = (." & cbasppainras.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' Four buttons are tested here; the first one found checked, in the listed order,
            ' supplies the caption.
            strSQL = "UPDATE ASGENHRA SET respros = [" & If(rbresprosnor.Checked, rbresprosnor.Text, If(rbresprosina.Checked, rbresprosina.Text, If(rbresprosabn.Checked, rbresprosabn.Text, If(rbresprosabs.Checked, rbresprosabs.Text, "")))) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET darenrml = [" & If(rbdarenrmlye.Checked, rbdarenrmlye.Text, If(rbdarenrmlno.Checked, rbdarenrmlno.Text, If(rbdarenrmlna.Checked, rbdarenrmlna.Text, ""))) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET dareanalpa = (." & cbdareanalpa.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET dareindura = (." & cbdareindura.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET darewarty = (." & cbdarewarty.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET dareulcer = (." & cbdareulcer.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET daregranul = (." & cbdaregranul.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET darehardma = (." & cbdarehardma.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET darethicke = (." & cbdarethicke.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET daresuspca = (." & cbdaresuspca.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ingnn = [" & If(rbingnnyes.Checked, rbingnnyes.Text, If(rbingnnno.Checked, rbingnnno.Text, If(rbingnndnc.Checked, rbingnndnc.Text, ""))) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' This text box is written as a sanitized [ ] literal, whereas the text boxes passed
            ' to safeUpdateRecord further down are sent as parameters.
            strSQL = "UPDATE ASGENHRA SET ingnnpald = [" & sanitize(TextBox2.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ingnnpal = (." & CheckBox12.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' Two-button groups follow the same rule: the checked button's caption, or an empty
            ' string when neither is checked.
            strSQL = "UPDATE ASGENHRA SET hraad = [" & If(rbhraadyes.Checked, rbhraadyes.Text, If(rbhraadno.Checked, rbhraadno.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraadswell = (." & cbhraadswell.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraadstool = (." & cbhraadstool.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraadbleed = (." & cbhraadbleed.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraadhemor = (." & cbhraadhemor.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraadpaint = (." & cbhraadpaint.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraadprola = (." & cbhraadprola.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET hraaddiffu = (." & cbhraaddiffu.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' Each osigcf item below is saved as a pair: a logical from its check box and a text
            ' column from a two-button group whose names end in i or p. The two are written
            ' independently, so the group's caption is stored even when its check box is clear.
            strSQL = "UPDATE ASGENHRA SET osigcf = [" & If(rbosigcfyes.Checked, rbosigcfyes.Text, If(rbosigcfno.Checked, rbosigcfno.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' The check box goes to cbosigcfbl and its button group to rbosigcfbl; these two
            ' column names differ only in their prefix.
            strSQL = "UPDATE ASGENHRA SET cbosigcfbl = (." & cbosigcfbl.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rbosigcfbl = [" & If(rbosigcfbli.Checked, rbosigcfbli.Text, If(rbosigcfblp.Checked, rbosigcfblp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfhem = (." & cbosigcfhem.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfhemq = [" & If(rbosigcfhemi.Checked, rbosigcfhemi.Text, If(rbosigcfhemp.Checked, rbosigcfhemp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcffis = (." & cbosigcffis.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcffisq = [" & If(rbosigcffisi.Checked, rbosigcffisi.Text, If(rbosigcffisp.Checked, rbosigcffisp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcffst = (." & cbosigcffst.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcffstq = [" & If(rbosigcffsti.Checked, rbosigcffsti.Text, If(rbosigcffstp.Checked, rbosigcffstp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfscr = (." & cbosigcfscr.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfscrq = [" & If(rbosigcfscri.Checked, rbosigcfscri.Text, If(rbosigcfscrp.Checked, rbosigcfscrp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfhsv = (." & cbosigcfhsv.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfhsvq = [" & If(rbosigcfhsvi.Checked, rbosigcfhsvi.Text, If(rbosigcfhsvp.Checked, rbosigcfhsvp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfexc = (." & cbosigcfexc.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfexcq = [" & If(rbosigcfexci.Checked, rbosigcfexci.Text, If(rbosigcfexcp.Checked, rbosigcfexcp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfoth = (." & cbosigcfoth.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET osigcfothq = [" & If(rbosigcfothi.Checked, rbosigcfothi.Text, If(rbosigcfothp.Checked, rbosigcfothp.Text, "")) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' The twenty combos from here through inoctperca map to columns in the order written
            ' here, not by their numbers. For example, ComboBox5 feeds perdiinat and ComboBox21
            ' feeds inoctinno, so check each pairing before changing one.
            strSQL = "UPDATE ASGENHRA SET perdiinno = [" & sanitize(ComboBox2.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiinat = [" & sanitize(ComboBox5.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiinls = [" & sanitize(ComboBox9.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiinhs = [" & sanitize(ComboBox7.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiinca = [" & sanitize(ComboBox11.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiperno = [" & sanitize(ComboBox3.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiperat = [" & sanitize(ComboBox4.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiperls = [" & sanitize(ComboBox8.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiperhs = [" & sanitize(ComboBox6.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET perdiperca = [" & sanitize(ComboBox10.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctinno = [" & sanitize(ComboBox21.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctinat = [" & sanitize(ComboBox19.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctinls = [" & sanitize(ComboBox17.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctinhs = [" & sanitize(ComboBox15.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctinca = [" & sanitize(ComboBox13.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctperno = [" & sanitize(ComboBox20.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctperat = [" & sanitize(ComboBox18.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctperls = [" & sanitize(ComboBox16.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctperhs = [" & sanitize(ComboBox14.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET inoctperca = [" & sanitize(ComboBox12.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' RadioButton1, RadioButton2 and RadioButton7 make up the pinpfutr group. RadioButton7
            ' is tested last, so its caption is written only when the first two are clear.
            strSQL = "UPDATE ASGENHRA SET pinpfutr = [" & If(RadioButton1.Checked, RadioButton1.Text, If(RadioButton2.Checked, RadioButton2.Text, If(RadioButton7.Checked, RadioButton7.Text, ""))) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' CheckBox1 through CheckBox5 each fill their own logical column. The three combos
            ' that follow, ComboBox22 to ComboBox24, are saved whatever these check boxes hold.
            strSQL = "UPDATE ASGENHRA SET pirrabcyt = (." & CheckBox1.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrsymp = (." & CheckBox2.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrcanc = (." & CheckBox3.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrcondy = (." & CheckBox4.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrscree = (." & CheckBox5.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrabcyts = [" & sanitize(ComboBox22.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrsymps = [" & sanitize(ComboBox23.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET pirrcancs = [" & sanitize(ComboBox24.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' rffhmsm and rffhptfa are written here from CheckBox7 and CheckBox8, apart from the
            ' other rffh columns written near the start.
            strSQL = "UPDATE ASGENHRA SET rffhmsm = (." & CheckBox7.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rffhptfa = (." & CheckBox8.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rffhimmuns = [" & sanitize(ComboBox25.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rffhhgws = [" & sanitize(ComboBox26.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET rffhptfas = [" & sanitize(ComboBox27.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' The check box numbers do not follow column order: CheckBox15 feeds ordhpv,
            ' CheckBox14 feeds ordima and CheckBox13 feeds ordrts.
            strSQL = "UPDATE ASGENHRA SET ordcyt = (." & CheckBox9.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordhpv = (." & CheckBox15.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordhis = (." & CheckBox16.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordima = (." & CheckBox14.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordrts = (." & CheckBox13.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordscchla = (." & CheckBox17.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordscgono = (." & CheckBox18.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordschiv = (." & CheckBox19.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordscgherp = (." & CheckBox20.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordscsyph = (." & CheckBox21.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordsctrich = (." & CheckBox22.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordschpv = (." & CheckBox23.Checked.ToString.Substring(0, 1) & ".) WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' ComboBox30 and ComboBox29 fill ordimas and ordrtss, the text columns that sit beside
            ' the ordima and ordrts logicals.
            strSQL = "UPDATE ASGENHRA SET ordimas = [" & sanitize(ComboBox30.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            strSQL = "UPDATE ASGENHRA SET ordrtss = [" & sanitize(ComboBox29.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            ' Free text goes through safeUpdateRecord, which binds the text as an adLongVarChar
            ' parameter and Key as a 24-character adChar parameter. Brackets in the text therefore
            ' need no sanitize, and the parameter size is Len(text) but at least 1, so an empty
            ' box is still written.
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "exprocdec", .Value = TextBox1.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "aspother", .Value = txtaspother.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "resprosspe", .Value = txtresprosspe.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "daredescri", .Value = txtdaredescri.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "dareother", .Value = txtdareother.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "ingnnspeci", .Value = txtingnnspeci.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "hraadother", .Value = txthraadother.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcfhemd", .Value = txtosigcfhemd.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcffisd", .Value = txtosigcffisd.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcffstd", .Value = txtosigcffstd.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcfscrd", .Value = txtosigcfscrd.Text, .Type = DataTypeEnum.adLongVarChar})
            ' A RichTextBox is saved by its Text, so only the plain characters are stored and any
            ' formatting is dropped.
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "piaddtnl", .Value = RichTextBox2.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "rffhadin", .Value = RichTextBox8.Text, .Type = DataTypeEnum.adLongVarChar})
            ' The column txtosigcfb takes the text of txtosigcfbl; the column name is the
            ' control's eleven-letter name without its last letter.
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "txtosigcfb", .Value = txtosigcfbl.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcfhsvd", .Value = txtosigcfhsvd.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcfexcd", .Value = txtosigcfexcd.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "osigcfothd", .Value = txtosigcfothd.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "sumclinimp", .Value = RichTextBox3.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "otherinf", .Value = RichTextBox7.Text, .Type = DataTypeEnum.adLongVarChar})
            ' TextBox3 to TextBox12 pair with the perdi and inoct columns out of numeric order:
            ' TextBox6 feeds perdils, TextBox5 feeds perdihs, and TextBox12 down to TextBox8 feed
            ' inoctno through inoctca.
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "perdino", .Value = TextBox3.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "perdiat", .Value = TextBox4.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "perdils", .Value = TextBox6.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "perdihs", .Value = TextBox5.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "perdica", .Value = TextBox7.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "inoctno", .Value = TextBox12.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "inoctat", .Value = TextBox11.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "inoctls", .Value = TextBox10.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "inocths", .Value = TextBox9.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "inoctca", .Value = TextBox8.Text, .Type = DataTypeEnum.adLongVarChar})
            ' perdinoa and ordddtnl come from RichTextBox1 and RichTextBox4.
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "perdinoa", .Value = RichTextBox1.Text, .Type = DataTypeEnum.adLongVarChar})
            safeUpdateRecord("ASGENHRA", Key, New record With {.Field = "ordddtnl", .Value = RichTextBox4.Text, .Type = DataTypeEnum.adLongVarChar})
            ' The examiner goes back to a sanitized [ ] literal built from the drop-down's Text.
            strSQL = "UPDATE ASGENHRA SET exmnr1 = [" & sanitize(ddlExaminer1.Text) & "] WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            'saves the data from the chart control
            strSQL = "UPDATE ASGENHRA SET idiagram = " & SOAnnotationChartControl1.getDiagramIndex.ToString & " WHERE doc_id=[" & Key & "]"
            ' The diagram index is a number, so it is written without [ ] delimiters. It is the
            ' same value saved to the settings at the start, and frmAnnManager reads this idiagram
            ' column to pick the diagram when it shows the document.
            gcn_SO.Execute(strSQL)
            'save the current annotations to the database.
            Dim serAnnotations As String = SOAnnotationChartControl1.getSerializedAnnotations
            ' The existing file name is read from rsData's annotation column and reused; a blank
            ' name, or one still holding inline JSON (starting with "{"), becomes
            ' ASGENHRA_<Key>.soa2. The JSON is written to that file in the document's folder and
            ' the column gets only the file name. With no annotations, no file is written and the
            ' column is emptied. rsData must be this document's row.
            SaveAnnotationsToFile(rsData, serAnnotations, "ASGENHRA", Key, "annotation")
            Dim annotationsLength As Integer = serAnnotations.Length
            Dim x As Integer = 0
            ' The clinical descriptor text is written into annsummary in pieces. The column is
            ' emptied first, so the pieces do not add onto the text of an earlier save.
            Dim desc As String = SOAnnotationChartControl1.getClinicalDescriptors
            Dim clinicalLength As Integer = desc.Length
            strSQL = "UPDATE ASGENHRA SET annsummary = '' WHERE doc_id=[" & Key & "]"
            gcn_SO.Execute(strSQL)
            x = 0
            ' x marks the start of the next piece and moves forward by each piece's length until
            ' it reaches clinicalLength. An empty description skips the loop and leaves annsummary
            ' as ''.
            While x < clinicalLength
                ' determineIncrementAmount sets each piece's length from the position and the
                ' total, and Substring needs x + inc to stay within clinicalLength. If it gives
                ' 200, 200 and then 50 for a 450-character text, x goes 0, 200, 400, 450 and the
                ' loop stops.
                Dim inc As Integer = CInt(determineIncrementAmount(x, clinicalLength))
                ' Each piece is sanitized on its own and appended with +, so a "]" is escaped
                ' wherever it falls. Because the statements run in sequence, the pieces are stored
                ' in text order.
                strSQL = "UPDATE ASGENHRA SET annsummary=annsummary+[" & sanitize(desc.Substring(x, inc)) & "] WHERE doc_id=[" & Key & "]"
                gcn_SO.Execute(strSQL)
                x = x + inc
            End While
            ' Runs after the file and the summary are written, and hands the chart control itself,
            ' not its serialized text, to AllAnnotationsDAL under Key and ASGENHRA.
            AllAnnotationsDAL.AddDoc(Key, "ASGENHRA", SOAnnotationChartControl1, True)
            'check to see if any annotations have been made
            Dim annotationList As AnnotationList = SOAnnotationChartControl1.getAnnotationList
            ' Or, unlike OrElse, evaluates all five counts. A single annotation of any of the five
            ' kinds is enough to add the chart image, and a chart with none adds no image.
            If (annotationList.BiopsyAnnotations.Count > 0 Or annotationList.CalloutAnnotations.Count > 0 Or annotationList.MarkerAnnotations.Count > 0 _
                Or annotationList.PolylineAnnotations.Count > 0 Or annotationList.RectangleAnnotations.Count > 0) Then
                'add a new image to the image clinic
                AddNewImage(SOAnnotationChartControl1.getChartImage)
            End If
            ' Saved is set only after every statement above has gone through; an exception jumps
            ' to the Catch and leaves it unchanged.
            Saved = True
        Catch ex As Exception
            ' The stack trace and the full exception text are shown, and the method returns False.
            ' Nothing written before the failing statement is undone.
            MsgBox(ex.StackTrace & vbCrLf & ex.ToString)
            Return False
        End Try
        ' Reached only when the Try block finishes without an exception.
        Return True
    End Function
End Class
