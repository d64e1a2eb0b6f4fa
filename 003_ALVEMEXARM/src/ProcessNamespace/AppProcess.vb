' Loads one language XML file into a DataSet and hands its strings to the user interface. LoadXml
' picks the file from cs.kieliValinta and fills ds. Every other method reads only the first row of
' one named table in ds. frmMainLang and frmMainCodeLang write the strings straight onto frmMain,
' while the functions return them in String arrays whose index positions callers rely on. LoadXml
' therefore has to run first, and each reader wraps all of its lookups in one Try, so the first
' missing table, row or column ends that reader with a message box instead of an exception.
Imports System.IO
Imports System.Xml

Namespace ProcessNamespace
''' <summary>
''' Keeps the loaded strings in the instance field ds, so each AppProcess object needs its own
''' successful LoadXml call before its readers return any text; readers on a fresh instance find no
''' tables at all.
''' </summary>
Public Class AppProcess
    ''' <summary>
    ''' Filled by ReadXml in LoadXml, which infers a DataTable for each element that has child
    ''' elements and turns the simple child elements into columns. The key "fileopen" is therefore
    ''' read back as column "fileopen" of row 0 of table "mainmenu". Until LoadXml succeeds, the set
    ''' has no tables.
    ''' </summary>
    Dim ds As New System.Data.DataSet
    ''' <summary>
    ''' Overwritten by LoadXml before the file is opened on every call, so within this class the
    ''' initial name is only the value held before the first load.
    ''' </summary>
    Dim kielitiedosto As String = "lang_eng.xml"

    ''' <summary>
    ''' Resolves the file name, opens it from the lang folder and parses it into ds. Every failure
    ''' is shown in a message box and caught here, so nothing propagates to the caller. The readers
    ''' then report their own errors when they find the expected tables missing.
    ''' </summary>
    Public Sub LoadXml() 'load xml file

        ' Only the exact string "1" selects the Finnish file; any other value falls to Case Else
        ' and selects English, so kielitiedosto always holds one of the two names before the open.
        Select Case cs.kieliValinta 'chooses the language file
            Case "1"
                kielitiedosto = "lang_fin.xml"
            Case Else
                kielitiedosto = "lang_eng.xml"
        End Select

        ' Declared outside the Try so the close after End Try can reach it; it stays Nothing when
        ' the FileStream constructor throws, and the IsNot Nothing test covers that case.
        Dim fsReadXml As System.IO.FileStream = Nothing
        ' Catch clauses are matched top to bottom, so the specific file, XML and argument handlers
        ' must stay above the final Catch ex As Exception, which would otherwise take every
        ' exception.
        Try
            ' The path is the application's startup folder plus a lang subfolder, so choosing
            ' Finnish looks for lang_fin.xml inside <startup folder>\lang. FileMode.Open requires
            ' an existing file: a missing file raises FileNotFoundException and a missing lang
            ' folder raises DirectoryNotFoundException, both caught below.
            fsReadXml = New System.IO.FileStream(Application.StartupPath & "\lang\" & kielitiedosto, FileMode.Open)
            ' ReadXml consumes the whole stream and infers the schema from it; a document that is
            ' not well-formed XML raises XmlException and leaves ds without the expected tables.
            ds.ReadXml(fsReadXml)
        Catch ex As FileNotFoundException
            ' Shows the full exception text, whose message includes the path that could not be
            ' found.
            MsgBox(ex.ToString)
        Catch ex As DirectoryNotFoundException
            MsgBox(ex.ToString)
        Catch ex As XmlException
            ' For XML errors only the stack trace is displayed; the exception message, which
            ' carries the position in the file, is not part of the dialog.
            MessageBox.Show(ex.StackTrace)
        Catch ex As ArgumentNullException
            MessageBox.Show(ex.StackTrace)
        Catch ex As Exception
            ' Catches everything else, such as UnauthorizedAccessException when the file cannot be
            ' opened with the requested access.
            MessageBox.Show(ex.ToString)
        End Try
        ' Reached after success and after every handled failure, because each exception is caught
        ' above; the stream is closed even when ReadXml stopped part-way.
        If fsReadXml IsNot Nothing Then
            fsReadXml.Close()
        End If
    End Sub


    ''' <summary>
    ''' Copies the mainmenu strings onto frmMain's controls and its msgClosing field. It refers to
    ''' frmMain by name rather than taking a form argument, and it has to follow a successful
    ''' LoadXml. Each DataRow value comes back as Object and is converted to String on assignment.
    ''' </summary>
    Public Sub frmMainLang() 'main menu language file   

        ' One Try covers every assignment. At the first missing column the lookup throws
        ' ArgumentException, and everything after it is skipped: controls set earlier show the new
        ' text, while later ones keep whatever they showed before. The language file loaded must
        ' contain every key read here.
        Try
            '       frmMain
            frmMain.C1CommandLink33.Text = ds.Tables("mainmenu").Rows(0)("file")
            ' Each line searches ds.Tables by name again. A missing mainmenu table makes Tables
            ' return Nothing, and the following .Rows raises NullReferenceException; an empty
            ' table makes Rows(0) raise IndexOutOfRangeException. Both reach the general handler.
            frmMain.C1CommandLink37.Text = ds.Tables("mainmenu").Rows(0)("fileopen")
            frmMain.C1CommandLink62.Text = ds.Tables("mainmenu").Rows(0)("filesave")
            frmMain.C1CommandLink59.Text = ds.Tables("mainmenu").Rows(0)("fileconvert")
            frmMain.C1CommandLink61.Text = ds.Tables("mainmenu").Rows(0)("filesettings")
            frmMain.C1CommandLink58.Text = ds.Tables("mainmenu").Rows(0)("filesettingsserial")
            frmMain.C1CommandLink35.Text = ds.Tables("mainmenu").Rows(0)("fileclose")
            frmMain.C1Command117.Text = ds.Tables("mainmenu").Rows(0)("language")
            ' Tuning            
            frmMain.C1CommandLink3.Text = ds.Tables("mainmenu").Rows(0)("tuning")
            ' Keys follow a heading-plus-suffix scheme: tuning_s is the heading text and tuning_s1
            ' to tuning_s5 are its entries. The key, not the control name, decides which text a
            ' control shows, so named and numbered controls mix freely here.
            frmMain.C1CommandLinkCommonSettings.Text = ds.Tables("mainmenu").Rows(0)("tuning_s")
            frmMain.C1CommandLink84.Text = ds.Tables("mainmenu").Rows(0)("tuning_s1") ' system settings
            frmMain.C1CommandLinkBasicSettings.Text = ds.Tables("mainmenu").Rows(0)("tuning_s2") ' basic settings
            frmMain.C1CommandLink90.Text = ds.Tables("mainmenu").Rows(0)("tuning_s3") ' limiter
            frmMain.C1CommandLink73.Text = ds.Tables("mainmenu").Rows(0)("tuning_s4") ' start
            frmMain.C1CommandLink65.Text = ds.Tables("mainmenu").Rows(0)("tuning_s5")   'IO                    

            ' tuning_s6 is a sub-heading whose children append one more number, running tuning_s61
            ' to tuning_s69 and then tuning_s610 as the tenth child, so s610 is a single column
            ' name rather than a separate group.
            frmMain.C1CommandLink47.Text = ds.Tables("mainmenu").Rows(0)("tuning_s6") 'fuel settings
            frmMain.C1CommandLink77.Text = ds.Tables("mainmenu").Rows(0)("tuning_s61") 'basic
            frmMain.C1CommandLink39.Text = ds.Tables("mainmenu").Rows(0)("tuning_s62") 'aux
            frmMain.C1CommandLink93.Text = ds.Tables("mainmenu").Rows(0)("tuning_s63") 'lambda
            frmMain.C1CommandLink94.Text = ds.Tables("mainmenu").Rows(0)("tuning_s64") ' closed loop
            frmMain.C1CommandLink95.Text = ds.Tables("mainmenu").Rows(0)("tuning_s65") ' trim
            frmMain.C1CommandLink49.Text = ds.Tables("mainmenu").Rows(0)("tuning_s66") ' idle 
            frmMain.C1CommandLink51.Text = ds.Tables("mainmenu").Rows(0)("tuning_s67") 'injectors
            frmMain.C1CommandLink96.Text = ds.Tables("mainmenu").Rows(0)("tuning_s68") ' correction factors
            frmMain.C1CommandLink48.Text = ds.Tables("mainmenu").Rows(0)("tuning_s69") ' table settings
            frmMain.C1CommandLink50.Text = ds.Tables("mainmenu").Rows(0)("tuning_s610") ' factor settings

            ' tuning_s7 heads its own children, s71 to s76, and tuning_s8 then continues the
            ' top-level tuning_s numbering after them.
            frmMain.C1CommandLink42.Text = ds.Tables("mainmenu").Rows(0)("tuning_s7") 'ignition
            frmMain.C1CommandLink46.Text = ds.Tables("mainmenu").Rows(0)("tuning_s71") 'basic
            frmMain.C1CommandLink45.Text = ds.Tables("mainmenu").Rows(0)("tuning_s72") 'fuel angle
            frmMain.C1CommandLink44.Text = ds.Tables("mainmenu").Rows(0)("tuning_s73") ' fuel angle SC
            frmMain.C1CommandLink66.Text = ds.Tables("mainmenu").Rows(0)("tuning_s74") ' Limiter
            frmMain.C1CommandLink67.Text = ds.Tables("mainmenu").Rows(0)("tuning_s75") ' start
            frmMain.C1CommandLink43.Text = ds.Tables("mainmenu").Rows(0)("tuning_s76") ' factors
            frmMain.C1CommandLink137.Text = ds.Tables("mainmenu").Rows(0)("tuning_s8") 'aux
            ' Factors                    
            frmMain.C1CommandLink8.Text = ds.Tables("mainmenu").Rows(0)("tuning_f")  ' wizardFactors       
            ' The tuning_f keys nest the same way: f41 and f42 sit under f4, f51 to f56 under f5,
            ' f61 to f63 under f6, f71 to f74 under f7 and f81 to f84 under f8.
            frmMain.C1CommandLink14.Text = ds.Tables("mainmenu").Rows(0)("tuning_f1") 'MAP-mass out
            frmMain.C1CommandLink15.Text = ds.Tables("mainmenu").Rows(0)("tuning_f2") 'MAP-mass 2
            frmMain.C1CommandLink16.Text = ds.Tables("mainmenu").Rows(0)("tuning_f3") 'MAF
            frmMain.C1CommandLink12.Text = ds.Tables("mainmenu").Rows(0)("tuning_f4") 'Lambda
            frmMain.C1CommandLink13.Text = ds.Tables("mainmenu").Rows(0)("tuning_f41") 'Fuel angle target
            frmMain.C1CommandLink9.Text = ds.Tables("mainmenu").Rows(0)("tuning_f42") 'Ignition angle target
            frmMain.C1CommandLink2.Text = ds.Tables("mainmenu").Rows(0)("tuning_f5") 'AE
            frmMain.C1CommandLink22.Text = ds.Tables("mainmenu").Rows(0)("tuning_f51") 'AE settings
            frmMain.C1CommandLink21.Text = ds.Tables("mainmenu").Rows(0)("tuning_f52") 'AE
            frmMain.C1CommandLink23.Text = ds.Tables("mainmenu").Rows(0)("tuning_f53") 'Synkronointi
            frmMain.C1CommandLink11.Text = ds.Tables("mainmenu").Rows(0)("tuning_f54") 'Cranking pulse
            frmMain.C1CommandLink41.Text = ds.Tables("mainmenu").Rows(0)("tuning_f55") 'Warming up
            frmMain.C1CommandLink30.Text = ds.Tables("mainmenu").Rows(0)("tuning_f56") 'ON/OFF-koe
            frmMain.C1CommandLink17.Text = ds.Tables("mainmenu").Rows(0)("tuning_f6") 'OIL
            frmMain.C1CommandLink26.Text = ds.Tables("mainmenu").Rows(0)("tuning_f61") 'OIL default setting
            frmMain.C1CommandLink27.Text = ds.Tables("mainmenu").Rows(0)("tuning_f62") 'Oil Input selection
            frmMain.C1CommandLink18.Text = ds.Tables("mainmenu").Rows(0)("tuning_f63") 'Asetuksen lataus
            frmMain.C1CommandLink19.Text = ds.Tables("mainmenu").Rows(0)("tuning_f7") 'Toteutumat
            frmMain.C1CommandLink28.Text = ds.Tables("mainmenu").Rows(0)("tuning_f71") 'Resonance RPM
            frmMain.C1CommandLink29.Text = ds.Tables("mainmenu").Rows(0)("tuning_f72") 'Balanssin testaus
            frmMain.C1CommandLink116.Text = ds.Tables("mainmenu").Rows(0)("tuning_f73") 'Trottla Body
            frmMain.C1CommandLink20.Text = ds.Tables("mainmenu").Rows(0)("tuning_f74") 'reagointi lohko
            ' tuning_f8 and its children f81 to f84 finish the tuning_f block; the next block
            ' switches to the tuning_i prefix.
            frmMain.C1CommandLink106.Text = ds.Tables("mainmenu").Rows(0)("tuning_f8") 'Trigger
            frmMain.C1CommandLink107.Text = ds.Tables("mainmenu").Rows(0)("tuning_f81") 'Trigger tapahtuma
            frmMain.C1CommandLink108.Text = ds.Tables("mainmenu").Rows(0)("tuning_f82") 'Trigger reagointilohko
            frmMain.C1CommandLink109.Text = ds.Tables("mainmenu").Rows(0)("tuning_f83") 'Trigger viive
            frmMain.C1CommandLink110.Text = ds.Tables("mainmenu").Rows(0)("tuning_f84") 'Overlap
            '        Tuning I            
            frmMain.C1CommandLink5.Text = ds.Tables("mainmenu").Rows(0)("tuning_i") 'Signalit 
            ' tuning_i5 is a sub-heading with children i51 to i54, while i1 to i4 are direct
            ' entries under tuning_i.
            frmMain.C1CommandLink10.Text = ds.Tables("mainmenu").Rows(0)("tuning_i1") 'karbu-trottla-lambda
            frmMain.C1CommandLink32.Text = ds.Tables("mainmenu").Rows(0)("tuning_i2") 'Signaali shiftaus
            frmMain.C1CommandLink24.Text = ds.Tables("mainmenu").Rows(0)("tuning_i3") 'Epämittaasja osat
            frmMain.C1CommandLink31.Text = ds.Tables("mainmenu").Rows(0)("tuning_i4") 'lambdan testaus
            frmMain.C1CommandLink111.Text = ds.Tables("mainmenu").Rows(0)("tuning_i5") '2.Stage
            frmMain.C1CommandLink112.Text = ds.Tables("mainmenu").Rows(0)("tuning_i51") 'load
            frmMain.C1CommandLink113.Text = ds.Tables("mainmenu").Rows(0)("tuning_i52") 'Signaali reaktio
            frmMain.C1CommandLink114.Text = ds.Tables("mainmenu").Rows(0)("tuning_i53") 'Throtla angle limits
            frmMain.C1CommandLink115.Text = ds.Tables("mainmenu").Rows(0)("tuning_i54") 'I/O Setting

            '            Tuning T
            frmMain.C1CommandLink117.Text = ds.Tables("mainmenu").Rows(0)("tuning_t") 'tuning mode
            ' The tuning_t entries t1 to t3 are separate columns; two controls show the same
            ' wording only if the language file repeats the text under both keys.
            frmMain.C1CommandLink122.Text = ds.Tables("mainmenu").Rows(0)("tuning_t1") 'uploading
            frmMain.C1CommandLink118.Text = ds.Tables("mainmenu").Rows(0)("tuning_t2") 'uploading
            frmMain.C1CommandLink120.Text = ds.Tables("mainmenu").Rows(0)("tuning_t3") 'save file
            '        Tuning B            
            frmMain.C1CommandLink69.Text = ds.Tables("mainmenu").Rows(0)("tuning_b") ' Wizard Basic tuning menu
            ' tuning_b entries run b1 to b11, so b10 and b11 are read as two-digit suffixes, not
            ' as children of b1.
            frmMain.C1CommandLink71.Text = ds.Tables("mainmenu").Rows(0)("tuning_b1") 'syttymissuhde
            frmMain.C1CommandLink70.Text = ds.Tables("mainmenu").Rows(0)("tuning_b2") 'maksimimoottorin lämpötila
            frmMain.C1CommandLink101.Text = ds.Tables("mainmenu").Rows(0)("tuning_b3") 'maksimituuletin
            frmMain.C1CommandLink102.Text = ds.Tables("mainmenu").Rows(0)("tuning_b4") 'öljypumppu päällä
            frmMain.C1CommandLink103.Text = ds.Tables("mainmenu").Rows(0)("tuning_b5") 'kylmä käynti
            frmMain.C1CommandLink72.Text = ds.Tables("mainmenu").Rows(0)("tuning_b6") 'kaasuläpän minimikulma
            frmMain.C1CommandLink98.Text = ds.Tables("mainmenu").Rows(0)("tuning_b7") 'I/O korjaus
            frmMain.C1CommandLink99.Text = ds.Tables("mainmenu").Rows(0)("tuning_b8") 'nousujoen aika
            frmMain.C1CommandLink100.Text = ds.Tables("mainmenu").Rows(0)("tuning_b9") 'rpm-raja
            frmMain.C1CommandLink82.Text = ds.Tables("mainmenu").Rows(0)("tuning_b10") 'Input valitsin 
            frmMain.C1CommandLink81.Text = ds.Tables("mainmenu").Rows(0)("tuning_b11") 'Tehdasasetukset

            '       Tuning L
            frmMain.C1CommandLink75.Text = ds.Tables("mainmenu").Rows(0)("tuning_l") 'Kuormituksen tunnistus
            ' tuning_l entries run l1 to l6, and one more column, tuning_l1b, is read at the end
            ' of this group for a second control; both language files need it as a column of its
            ' own.
            frmMain.C1CommandLink40.Text = ds.Tables("mainmenu").Rows(0)("tuning_l1") 'Load calculator
            frmMain.C1CommandLink76.Text = ds.Tables("mainmenu").Rows(0)("tuning_l2") 'Load Dynamics
            frmMain.C1CommandLink85.Text = ds.Tables("mainmenu").Rows(0)("tuning_l3") 'Map tunnistus
            frmMain.C1CommandLink89.Text = ds.Tables("mainmenu").Rows(0)("tuning_l4") 'Synkronisoinnin tunnistus
            frmMain.C1CommandLink87.Text = ds.Tables("mainmenu").Rows(0)("tuning_l5") 'Tap value define
            frmMain.C1CommandLink86.Text = ds.Tables("mainmenu").Rows(0)("tuning_l6") 'analog signal define
            frmMain.C1CommandLink141.Text = ds.Tables("mainmenu").Rows(0)("tuning_l1b") 'Load calculator

            '       Tuning ISC
            frmMain.C1CommandLink52.Text = ds.Tables("mainmenu").Rows(0)("tuning_isc") ' ISC Wizard
            ' The tuning_isc group has isc1 to isc4 under the heading key tuning_isc.
            frmMain.C1CommandLink54.Text = ds.Tables("mainmenu").Rows(0)("tuning_isc1") ' ISC asetukset
            frmMain.C1CommandLink68.Text = ds.Tables("mainmenu").Rows(0)("tuning_isc2") 'DC-motor asetukset
            frmMain.C1CommandLink83.Text = ds.Tables("mainmenu").Rows(0)("tuning_isc3") 'Step-motor asetukset
            frmMain.C1CommandLink53.Text = ds.Tables("mainmenu").Rows(0)("tuning_isc4") 'Zero

            '         Tuning A
            frmMain.C1CommandLink74.Text = ds.Tables("mainmenu").Rows(0)("tuning_a") ' Advanced settings
            ' tuning_a1 to tuning_a3 are the entries under the tuning_a heading.
            frmMain.C1CommandLink78.Text = ds.Tables("mainmenu").Rows(0)("tuning_a1") 'Low-pass filter
            frmMain.C1CommandLink79.Text = ds.Tables("mainmenu").Rows(0)("tuning_a2") 'Yhteystaulu
            frmMain.C1CommandLink80.Text = ds.Tables("mainmenu").Rows(0)("tuning_a3") '2.portin tiedot
            ' Show kohta
            frmMain.C1CommandLink133.Text = ds.Tables("mainmenu").Rows(0)("show") 'Näyttää
            ' The show keys are plain words (showanalogy, showmeter) rather than numbered
            ' suffixes, like the datalog and datatransfer keys that follow.
            frmMain.C1CommandLink135.Text = ds.Tables("mainmenu").Rows(0)("showanalogy")
            frmMain.C1CommandLink134.Text = ds.Tables("mainmenu").Rows(0)("showmeter")
            '     Datalog kohta

            frmMain.C1CommandLink142.Text = ds.Tables("mainmenu").Rows(0)("datalog") 'Datalogitoiminnot
            ' datalogopen, datalogread, datalogreset and datalogreadpermanent are the entries
            ' under the datalog heading key.
            frmMain.C1CommandLink124.Text = ds.Tables("mainmenu").Rows(0)("datalogopen") 'Datalog avaaminen
            frmMain.C1CommandLink127.Text = ds.Tables("mainmenu").Rows(0)("datalogread") 'Datalogin lukeminen
            frmMain.C1CommandLink126.Text = ds.Tables("mainmenu").Rows(0)("datalogreset") 'Datalogin Reset
            frmMain.C1CommandLink128.Text = ds.Tables("mainmenu").Rows(0)("datalogreadpermanent") 'datalogin lukenien ajastin

            '   datatransfer kohta

            frmMain.C1CommandLink125.Text = ds.Tables("mainmenu").Rows(0)("datatransfer") 'Datansiirto
            ' datatransferread and datatransfersend sit under the datatransfer heading key.
            frmMain.C1CommandLink132.Text = ds.Tables("mainmenu").Rows(0)("datatransferread") 'Datansiirto luku CF:ltä
            frmMain.C1CommandLink131.Text = ds.Tables("mainmenu").Rows(0)("datatransfersend") 'Datansiirto laite


            ' Counter pressure setting
            frmMain.C1CommandLink151.Text = ds.Tables("mainmenu").Rows(0)("counterPressure1")
            ' counterPressure1 to counterPressure4 have no separate heading key, unlike the other
            ' groups; all four are plain numbered entries.
            frmMain.C1CommandLink152.Text = ds.Tables("mainmenu").Rows(0)("counterPressure2")
            frmMain.C1CommandLink153.Text = ds.Tables("mainmenu").Rows(0)("counterPressure3")
            frmMain.C1CommandLink154.Text = ds.Tables("mainmenu").Rows(0)("counterPressure4")
            'Updates
            frmMain.C1CommandLink55.Text = ds.Tables("mainmenu").Rows(0)("update")
            ' updatesw and updatefw follow the update heading. After them, the closing text goes
            ' to the msgClosing field instead of a control, as the last step in the Try.
            frmMain.C1CommandLink64.Text = ds.Tables("mainmenu").Rows(0)("updatesw")
            frmMain.C1CommandLink63.Text = ds.Tables("mainmenu").Rows(0)("updatefw")
            'closing
            frmMain.msgClosing = ds.Tables("mainmenu").Rows(0)("closing")
        Catch ex As ArgumentNullException
            ' This handler shows only the stack trace. A missing table surfaces as
            ' NullReferenceException rather than ArgumentNullException, so it reaches the general
            ' handler below, which shows the full text; both captions name the main menu so the
            ' user can tell which reader failed.
            MsgBox(ex.StackTrace, MsgBoxStyle.Critical, "Main menu: Language file error!")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Critical, "Main menu: Language file error!")
        End Try

    End Sub

    ''' <summary>
    ''' Fills frmMain.nimetTaul slots 0 to 15 from the generalmessages table. That array needs at
    ''' least 16 elements; a shorter one raises IndexOutOfRangeException at the first absent slot,
    ''' and the later slots stay unset.
    ''' </summary>
    Public Sub frmMainCodeLang()
        'core messages in frmMain

        Try
            ' msgfile goes to slot 0, and msgerror1 to msgerror6 take slots 1 to 6, so msgerrorN
            ' always sits at index N.
            frmMain.nimetTaul(0) = ds.Tables("generalmessages").Rows(0)("msgfile")

            frmMain.nimetTaul(1) = ds.Tables("generalmessages").Rows(0)("msgerror1") 'msgerror1
            frmMain.nimetTaul(2) = ds.Tables("generalmessages").Rows(0)("msgerror2")
            frmMain.nimetTaul(3) = ds.Tables("generalmessages").Rows(0)("msgerror3")
            frmMain.nimetTaul(4) = ds.Tables("generalmessages").Rows(0)("msgerror4")
            'msgerror5
            frmMain.nimetTaul(5) = ds.Tables("generalmessages").Rows(0)("msgerror5")
            frmMain.nimetTaul(6) = ds.Tables("generalmessages").Rows(0)("msgerror6")
            'Datatransfers
            frmMain.nimetTaul(7) = ds.Tables("generalmessages").Rows(0)("datatransfer1")
            frmMain.nimetTaul(8) = ds.Tables("generalmessages").Rows(0)("datatransfer2")
            frmMain.nimetTaul(9) = ds.Tables("generalmessages").Rows(0)("datatransfer3")
            frmMain.nimetTaul(10) = ds.Tables("generalmessages").Rows(0)("datatransfererror1")
            frmMain.nimetTaul(11) = ds.Tables("generalmessages").Rows(0)("datatransfererror2")
            frmMain.nimetTaul(12) = ds.Tables("generalmessages").Rows(0)("datatransferread1")
            frmMain.nimetTaul(13) = ds.Tables("generalmessages").Rows(0)("datatransfersend1")
            frmMain.nimetTaul(14) = ds.Tables("generalmessages").Rows(0)("datatransfersend2")
            frmMain.nimetTaul(15) = ds.Tables("generalmessages").Rows(0)("datatransferread2")

        Catch ex As Exception
            ' Only the stack trace is shown, so the dialog gives the code location but not which
            ' key was missing.
            MsgBox(ex.StackTrace, MsgBoxStyle.Critical, "General messages: Language file error!")
        End Try
    End Sub
    ''' <summary>
    ''' Returns a 51-element array, since Dim arrayString(50) gives indices 0 to 50, filled at
    ''' indices 0 to 39 from the analogdisplay table; 40 to 50 come back as Nothing. No return type
    ''' is declared, so callers receive the array typed as Object.
    ''' </summary>
    Public Function frmAnalogLang()

        ' Created before the Try and returned after it, so the caller gets an array even when a
        ' lookup fails: slots filled before the failure hold text and the rest are Nothing.
        Dim arrayString(50) As String 'analog meter

        Try
            ' Analog meters

            arrayString(0) = ds.Tables("analogdisplay").Rows(0)("channel")
            ' Indices 0 to 2 are the three column headings channel, value and unit, and callers
            ' address them by position.
            arrayString(1) = ds.Tables("analogdisplay").Rows(0)("value")
            arrayString(2) = ds.Tables("analogdisplay").Rows(0)("unit")


            ' Analog meter info texts
            arrayString(3) = ds.Tables("analogdisplay").Rows(0)("infocalc")
            ' modeacc to modediff occupy 4 to 14 directly after infocalc at 3. Inserting a key
            ' anywhere in this list would shift every channel name below it.
            arrayString(4) = ds.Tables("analogdisplay").Rows(0)("modeacc")
            arrayString(5) = ds.Tables("analogdisplay").Rows(0)("modeeng")
            arrayString(6) = ds.Tables("analogdisplay").Rows(0)("modelambda")
            arrayString(7) = ds.Tables("analogdisplay").Rows(0)("modestart")
            arrayString(8) = ds.Tables("analogdisplay").Rows(0)("modelowerlim")
            arrayString(9) = ds.Tables("analogdisplay").Rows(0)("modeantilagsys")
            arrayString(10) = ds.Tables("analogdisplay").Rows(0)("modeloggingbutton")
            arrayString(11) = ds.Tables("analogdisplay").Rows(0)("modecutoff")
            arrayString(12) = ds.Tables("analogdisplay").Rows(0)("mode3d")
            arrayString(13) = ds.Tables("analogdisplay").Rows(0)("modefuelcut")
            arrayString(14) = ds.Tables("analogdisplay").Rows(0)("modediff")

            'channel names TPS  to EXH 
            arrayString(15) = ds.Tables("analogdisplay").Rows(0)("nameTPS")
            ' Channel names run from nameTPS at 15 to nameEXH at 39, 25 entries in all; the name k
            ' places after nameTPS sits at 15 + k, so nameECT, five places on, lands at 20.
            arrayString(16) = ds.Tables("analogdisplay").Rows(0)("nameMAP")
            arrayString(17) = ds.Tables("analogdisplay").Rows(0)("nameNB")
            arrayString(18) = ds.Tables("analogdisplay").Rows(0)("nameWB")
            arrayString(19) = ds.Tables("analogdisplay").Rows(0)("nameIAT")
            arrayString(20) = ds.Tables("analogdisplay").Rows(0)("nameECT")
            arrayString(21) = ds.Tables("analogdisplay").Rows(0)("nameOIL")
            arrayString(22) = ds.Tables("analogdisplay").Rows(0)("nameVCC")
            arrayString(23) = ds.Tables("analogdisplay").Rows(0)("nameENG")
            arrayString(24) = ds.Tables("analogdisplay").Rows(0)("nameINJ")
            arrayString(25) = ds.Tables("analogdisplay").Rows(0)("nameADV")
            arrayString(26) = ds.Tables("analogdisplay").Rows(0)("nameIACf")
            arrayString(27) = ds.Tables("analogdisplay").Rows(0)("nameECTf")
            arrayString(28) = ds.Tables("analogdisplay").Rows(0)("nameBATTf")
            arrayString(29) = ds.Tables("analogdisplay").Rows(0)("nameF")
            arrayString(30) = ds.Tables("analogdisplay").Rows(0)("nameLkerroin")
            arrayString(31) = ds.Tables("analogdisplay").Rows(0)("nameTK")
            arrayString(32) = ds.Tables("analogdisplay").Rows(0)("nameTKPWM")
            arrayString(33) = ds.Tables("analogdisplay").Rows(0)("nameAPPWM")
            arrayString(34) = ds.Tables("analogdisplay").Rows(0)("nameTrigP")
            arrayString(35) = ds.Tables("analogdisplay").Rows(0)("nameDutyc")
            arrayString(36) = ds.Tables("analogdisplay").Rows(0)("nameCAL")
            arrayString(37) = ds.Tables("analogdisplay").Rows(0)("nameCam1t")
            arrayString(38) = ds.Tables("analogdisplay").Rows(0)("nameCam1tot")
            arrayString(39) = ds.Tables("analogdisplay").Rows(0)("nameEXH")

        Catch ex As Exception
            ' Shows ex.Message rather than the stack trace. For a missing column, the
            ' ArgumentException message names the column and the table, which points at the absent
            ' key.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Analogy display: Language file error!")
        End Try

        ' Reached both on success and after a handled failure, so the exception never reaches the
        ' caller.
        Return arrayString
    End Function


    ''' <summary>
    ''' Six slots, indices 0 to 5, of which 0 to 4 are filled, so index 5 is always Nothing in the
    ''' returned array.
    ''' </summary>
    Public Function frmAsetusSarjaporttiLang()
        Dim arrayString(5) As String 'serial port selection
        Try

            'frmAsetusSarjaportti
            arrayString(0) = ds.Tables("serialportsettings").Rows(0)("select") 'Select
            arrayString(1) = ds.Tables("serialportsettings").Rows(0)("online") 'Online
            arrayString(2) = ds.Tables("serialportsettings").Rows(0)("offline") 'Offline
            arrayString(3) = ds.Tables("serialportsettings").Rows(0)("msg1") 'msg
            arrayString(4) = ds.Tables("serialportsettings").Rows(0)("msg2") 'msg

        Catch ex As Exception
            ' Shows only the stack trace, so the missing key is not named in the dialog.
            MsgBox(ex.StackTrace, MsgBoxStyle.Critical, "Serial port settings: Language file error!")
        End Try
        Return arrayString
    End Function
    ''' <summary>
    ''' 81 slots (0 to 80) with 0 to 44 filled and 45 to 80 left as Nothing. Indices 0 to 6 are
    ''' window labels, the msg keys follow, and msgmin and msgmax close the list.
    ''' </summary>
    Public Function asetusFormLang() 'Settings library

        Dim arrayString(80) As String

        Try

            arrayString(0) = ds.Tables("settingswindow").Rows(0)("settings")
            arrayString(1) = ds.Tables("settingswindow").Rows(0)("title")
            arrayString(2) = ds.Tables("settingswindow").Rows(0)("number")
            arrayString(3) = ds.Tables("settingswindow").Rows(0)("numberbetween")
            arrayString(4) = ds.Tables("settingswindow").Rows(0)("description")
            arrayString(5) = ds.Tables("settingswindow").Rows(0)("value")
            arrayString(6) = ds.Tables("settingswindow").Rows(0)("freq")

            ' msgN lands at index N + 6: msg1 at 7, msg10 at 10 + 6 = 16, and msg36 at 42.
            arrayString(7) = ds.Tables("settingswindow").Rows(0)("msg1")
            arrayString(8) = ds.Tables("settingswindow").Rows(0)("msg2")
            arrayString(9) = ds.Tables("settingswindow").Rows(0)("msg3")
            arrayString(10) = ds.Tables("settingswindow").Rows(0)("msg4")
            arrayString(11) = ds.Tables("settingswindow").Rows(0)("msg5")
            arrayString(12) = ds.Tables("settingswindow").Rows(0)("msg6")
            arrayString(13) = ds.Tables("settingswindow").Rows(0)("msg7")
            arrayString(14) = ds.Tables("settingswindow").Rows(0)("msg8")
            arrayString(15) = ds.Tables("settingswindow").Rows(0)("msg9")
            arrayString(16) = ds.Tables("settingswindow").Rows(0)("msg10") 'msg10
            arrayString(17) = ds.Tables("settingswindow").Rows(0)("msg11")
            arrayString(18) = ds.Tables("settingswindow").Rows(0)("msg12")
            arrayString(19) = ds.Tables("settingswindow").Rows(0)("msg13")
            arrayString(20) = ds.Tables("settingswindow").Rows(0)("msg14")
            arrayString(21) = ds.Tables("settingswindow").Rows(0)("msg15")
            arrayString(22) = ds.Tables("settingswindow").Rows(0)("msg16")
            arrayString(23) = ds.Tables("settingswindow").Rows(0)("msg17")
            arrayString(24) = ds.Tables("settingswindow").Rows(0)("msg18")
            arrayString(25) = ds.Tables("settingswindow").Rows(0)("msg19")
            arrayString(26) = ds.Tables("settingswindow").Rows(0)("msg20")
            arrayString(27) = ds.Tables("settingswindow").Rows(0)("msg21")
            arrayString(28) = ds.Tables("settingswindow").Rows(0)("msg22")
            arrayString(29) = ds.Tables("settingswindow").Rows(0)("msg23") 'msg 23
            arrayString(30) = ds.Tables("settingswindow").Rows(0)("msg24") 'msg24
            arrayString(31) = ds.Tables("settingswindow").Rows(0)("msg25")
            arrayString(32) = ds.Tables("settingswindow").Rows(0)("msg26")
            arrayString(33) = ds.Tables("settingswindow").Rows(0)("msg27")
            arrayString(34) = ds.Tables("settingswindow").Rows(0)("msg28")
            arrayString(35) = ds.Tables("settingswindow").Rows(0)("msg29")
            arrayString(36) = ds.Tables("settingswindow").Rows(0)("msg30")
            arrayString(37) = ds.Tables("settingswindow").Rows(0)("msg31") 'msg31
            arrayString(38) = ds.Tables("settingswindow").Rows(0)("msg32") 'msg32
            arrayString(39) = ds.Tables("settingswindow").Rows(0)("msg33")
            arrayString(40) = ds.Tables("settingswindow").Rows(0)("msg34")
            arrayString(41) = ds.Tables("settingswindow").Rows(0)("msg35")
            arrayString(42) = ds.Tables("settingswindow").Rows(0)("msg36")

            ' msgmin and msgmax follow msg36 directly, so adding a msg37 ahead of them would move
            ' both to new indices.
            arrayString(43) = ds.Tables("settingswindow").Rows(0)("msgmin")
            arrayString(44) = ds.Tables("settingswindow").Rows(0)("msgmax") 'msgmax

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Settings window: Language file error!")
        End Try

        Return arrayString
    End Function

    ''' <summary>
    ''' 29 slots (0 to 28), of which 0 to 18 are filled. Index order does not follow key numbers:
    ''' menutune1 is at 0 but menutune2 at 17, and menup1 at 3 but menup2 at 15, so callers must go
    ''' by index.
    ''' </summary>
    Public Function chartFormLang() 'chart window

        Dim arrayString(28) As String

        Try

            ' MenuTune and menuTracking
            arrayString(0) = ds.Tables("chartwindow").Rows(0)("menutune1")
            arrayString(1) = ds.Tables("chartwindow").Rows(0)("menutracking1")

            ' menuit
            arrayString(2) = ds.Tables("chartwindow").Rows(0)("menuit")
            'menuP
            arrayString(3) = ds.Tables("chartwindow").Rows(0)("menup1")
            'menumarking
            arrayString(4) = ds.Tables("chartwindow").Rows(0)("menumarking")

            ' listbox
            arrayString(5) = ds.Tables("chartwindow").Rows(0)("number")
            ' number and numberbetween at 5 and 6 are also read by asetusFormLang, but from
            ' settingswindow, so the two windows can carry different wording.
            arrayString(6) = ds.Tables("chartwindow").Rows(0)("numberbetween")

            ' comboboxes
            arrayString(7) = ds.Tables("chartwindow").Rows(0)("value1")
            ' The combobox texts fill 7 to 14, from value1 to setting, in a fixed order that
            ' callers index directly.
            arrayString(8) = ds.Tables("chartwindow").Rows(0)("value2")
            arrayString(9) = ds.Tables("chartwindow").Rows(0)("marking")
            arrayString(10) = ds.Tables("chartwindow").Rows(0)("temperature")
            arrayString(11) = ds.Tables("chartwindow").Rows(0)("throttle")
            arrayString(12) = ds.Tables("chartwindow").Rows(0)("widebandlambda")
            arrayString(13) = ds.Tables("chartwindow").Rows(0)("rpm")
            arrayString(14) = ds.Tables("chartwindow").Rows(0)("setting")


            ' Measure
            arrayString(15) = ds.Tables("chartwindow").Rows(0)("menup2")
            'menuTracking
            arrayString(16) = ds.Tables("chartwindow").Rows(0)("menutracking2")
            ' menutracking2 and menutune2 come after menup2, reversing the order of their
            ' counterparts at 0 and 1.
            arrayString(17) = ds.Tables("chartwindow").Rows(0)("menutune2")
            'menuut

            arrayString(18) = ds.Tables("chartwindow").Rows(0)("menuut")

        Catch ex As Exception
            ' Shows ex.Message, so a missing chartwindow column is named in the dialog.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Chart window: Language file error!")
        End Try

        Return arrayString
    End Function

    ''' <summary>
    ''' Five slots, indices 0 to 4, but only 0 and 1 (datatransfer and transferprogress) are filled,
    ''' so 2 to 4 are always Nothing.
    ''' </summary>
    Public Function frmCommunicationsLang() 'Communications window

        Dim arrayString(4) As String

        Try
            arrayString(0) = ds.Tables("commdatatransfer").Rows(0)("datatransfer")
            arrayString(1) = ds.Tables("commdatatransfer").Rows(0)("transferprogress")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Communications: Language file error!")
        End Try

        Return arrayString
    End Function

    ''' <summary>
    ''' 21 slots (0 to 20) with 0 to 17 filled from mapfiletransformation, leaving 18 to 20 as
    ''' Nothing. Labels take 0 to 3, list-view texts 4 to 14, and titles 15 to 17.
    ''' </summary>
    Public Function frmMapTiedostonMuuntaminenLang() 'map transition 'translation

        Dim arrayString(20) As String

        Try
            'frmMapFileTransformation 
            arrayString(0) = ds.Tables("mapfiletransformation").Rows(0)("title") 'title
            arrayString(1) = ds.Tables("mapfiletransformation").Rows(0)("transfervalues") ' Transfer values
            arrayString(2) = ds.Tables("mapfiletransformation").Rows(0)("filename") 'filename
            arrayString(3) = ds.Tables("mapfiletransformation").Rows(0)("transfer") ' Transfer
            'listview
            arrayString(4) = ds.Tables("mapfiletransformation").Rows(0)("mapfuel") ' Fuel
            ' Fuel texts take 4 to 7 and the ignition text 8; the general group then runs from 9
            ' to 14.
            arrayString(5) = ds.Tables("mapfiletransformation").Rows(0)("mapfueltime") 'Fuel on time
            arrayString(6) = ds.Tables("mapfiletransformation").Rows(0)("mapfuelinjector") 'Fuel injector constant 
            arrayString(7) = ds.Tables("mapfiletransformation").Rows(0)("mapfuelfactor") 'Fuel FF,A,B
            arrayString(8) = ds.Tables("mapfiletransformation").Rows(0)("mapignition") 'Ignition
            arrayString(9) = ds.Tables("mapfiletransformation").Rows(0)("general") ' General
            arrayString(10) = ds.Tables("mapfiletransformation").Rows(0)("generalmode") ' Mode
            arrayString(11) = ds.Tables("mapfiletransformation").Rows(0)("generalmin") 'Min
            arrayString(12) = ds.Tables("mapfiletransformation").Rows(0)("generalmax") 'max
            arrayString(13) = ds.Tables("mapfiletransformation").Rows(0)("generalminrpm") 'Min rpm
            arrayString(14) = ds.Tables("mapfiletransformation").Rows(0)("generallimiter") 'Limiter
            'pnlGenerate
            arrayString(15) = ds.Tables("mapfiletransformation").Rows(0)("titlemap") ' Title Map
            ' The three titles titlemap, titletps and titlerpm are the last slots, 15 to 17.
            arrayString(16) = ds.Tables("mapfiletransformation").Rows(0)("titletps") 'Title TPS
            arrayString(17) = ds.Tables("mapfiletransformation").Rows(0)("titlerpm") 'Title RPM

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Transformation: Language file error!")
        End Try

        Return arrayString
    End Function

    Public Function frmTkeruuLang() 'datalogging

        ' 11 slots (0 to 10) with 0 to 7 filled from datalogging, leaving 8 to 10 as Nothing.
        Dim arrayString(10) As String

        Try
            'frmTkeruu
            arrayString(0) = ds.Tables("datalogging").Rows(0)("title")
            arrayString(1) = ds.Tables("datalogging").Rows(0)("file") ' filename
            arrayString(2) = ds.Tables("datalogging").Rows(0)("fileopen")
            arrayString(3) = ds.Tables("datalogging").Rows(0)("filesave")
            ' The control keys take 4 to 7; controlmove and controlmove2 are separate columns at 6
            ' and 7.
            arrayString(4) = ds.Tables("datalogging").Rows(0)("controlmark")
            arrayString(5) = ds.Tables("datalogging").Rows(0)("controldelete")
            arrayString(6) = ds.Tables("datalogging").Rows(0)("controlmove")
            arrayString(7) = ds.Tables("datalogging").Rows(0)("controlmove2")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Datalogging: Language file error!")
        End Try
        Return arrayString
    End Function

    ''' <summary>
    ''' 51 slots (0 to 50) with 0 to 48 filled from chartsettings, leaving 49 and 50 as Nothing.
    ''' kartatLangSettings reads the same table, so a missing table fails both readers, though each
    ''' keeps its own key list and index layout.
    ''' </summary>
    Public Function kartatLang() 'chart

        Dim arrayString(50) As String

        Try

            arrayString(0) = ds.Tables("chartsettings").Rows(0)("mapfuel")
            arrayString(1) = ds.Tables("chartsettings").Rows(0)("mapignition")

            ' Two size pairs follow the map keys: maptps26 and maprpm26 at 2 and 3, then maptps13
            ' and maprpm13 at 4 and 5, with map13 at 6.
            arrayString(2) = ds.Tables("chartsettings").Rows(0)("maptps26")
            arrayString(3) = ds.Tables("chartsettings").Rows(0)("maprpm26")
            arrayString(4) = ds.Tables("chartsettings").Rows(0)("maptps13")
            arrayString(5) = ds.Tables("chartsettings").Rows(0)("maprpm13") 'RPM
            arrayString(6) = ds.Tables("chartsettings").Rows(0)("map13") 'Map

            arrayString(7) = ds.Tables("chartsettings").Rows(0)("fueltime") 'Fuel on-time
            arrayString(8) = ds.Tables("chartsettings").Rows(0)("tempfactor") 'Temperature factor

            arrayString(9) = ds.Tables("chartsettings").Rows(0)("aitscale")
            arrayString(10) = ds.Tables("chartsettings").Rows(0)("boostpos") 'boost pressure positive boost
            arrayString(11) = ds.Tables("chartsettings").Rows(0)("boostneg")

            arrayString(12) = ds.Tables("chartsettings").Rows(0)("enginetemps")
            arrayString(13) = ds.Tables("chartsettings").Rows(0)("lctime")
            arrayString(14) = ds.Tables("chartsettings").Rows(0)("lcrpm")
            arrayString(15) = ds.Tables("chartsettings").Rows(0)("lcpwm")
            arrayString(16) = ds.Tables("chartsettings").Rows(0)("lci")

            ' mapselect through tempsensor take 17 to 21; adv follows alone at 22.
            arrayString(17) = ds.Tables("chartsettings").Rows(0)("mapselect") ' select data value MAP-fuel,ignitio,boost
            arrayString(18) = ds.Tables("chartsettings").Rows(0)("ect") ' ECT-temperature
            arrayString(19) = ds.Tables("chartsettings").Rows(0)("aitheaders") 'AIT headers
            arrayString(20) = ds.Tables("chartsettings").Rows(0)("oiltemp")
            arrayString(21) = ds.Tables("chartsettings").Rows(0)("tempsensor")

            arrayString(22) = ds.Tables("chartsettings").Rows(0)("adv")

            arrayString(23) = ds.Tables("chartsettings").Rows(0)("fueltempcorr")
            arrayString(24) = ds.Tables("chartsettings").Rows(0)("fuelaitcorr")
            arrayString(25) = ds.Tables("chartsettings").Rows(0)("fuelbatterycorr")
            arrayString(26) = ds.Tables("chartsettings").Rows(0)("fuelcylindercorr")

            arrayString(27) = ds.Tables("chartsettings").Rows(0)("ignitionspooltime")

            ' fuelcorrfactor at 28 heads fuela1 to fuela3, so fuelaN sits at 28 + N, giving 29 to
            ' 31.
            arrayString(28) = ds.Tables("chartsettings").Rows(0)("fuelcorrfactor") 'correction factors
            arrayString(29) = ds.Tables("chartsettings").Rows(0)("fuela1") 'correction value 1
            arrayString(30) = ds.Tables("chartsettings").Rows(0)("fuela2") 'correction value 2
            arrayString(31) = ds.Tables("chartsettings").Rows(0)("fuela3")

            ' The lambda texts take 32 to 36, with the two target keys at 34 and 35.
            arrayString(32) = ds.Tables("chartsettings").Rows(0)("lambdawideband")
            arrayString(33) = ds.Tables("chartsettings").Rows(0)("lambda")
            arrayString(34) = ds.Tables("chartsettings").Rows(0)("lambdatarget1") 'target
            arrayString(35) = ds.Tables("chartsettings").Rows(0)("lambdatarget2")
            arrayString(36) = ds.Tables("chartsettings").Rows(0)("lambdaamp")

            ' boostpwm and boosttarget at 37 and 38 are the unnumbered first pair; pairs 2 to 4
            ' are read by kartatLangSettings at 130 to 135.
            arrayString(37) = ds.Tables("chartsettings").Rows(0)("boostpwm")
            arrayString(38) = ds.Tables("chartsettings").Rows(0)("boosttarget") 'target

            arrayString(39) = ds.Tables("chartsettings").Rows(0)("fuel3d")
            arrayString(40) = ds.Tables("chartsettings").Rows(0)("enginebraking")

            ' The idle and voltage texts take 41 to 49, and the array-setting keys end the list at
            ' 46 to 48.
            arrayString(41) = ds.Tables("chartsettings").Rows(0)("iacvpulse")
            arrayString(42) = ds.Tables("chartsettings").Rows(0)("iacvrpm")
            arrayString(43) = ds.Tables("chartsettings").Rows(0)("iscrpm")
            arrayString(44) = ds.Tables("chartsettings").Rows(0)("voltage1")
            arrayString(45) = ds.Tables("chartsettings").Rows(0)("voltage2")

            arrayString(46) = ds.Tables("chartsettings").Rows(0)("arraysetting1")
            arrayString(47) = ds.Tables("chartsettings").Rows(0)("arraysetting2")
            arrayString(48) = ds.Tables("chartsettings").Rows(0)("arraysettings")

        Catch ex As Exception
            ' Shows only the stack trace; every slot from the failing key's index up to 48 is
            ' returned as Nothing.
            MsgBox(ex.StackTrace, MsgBoxStyle.Critical, "Chart: Language File error!")
        End Try

        Return arrayString
    End Function

    ''' <summary>
    ''' 201 slots (0 to 200) with 0 to 189 filled and 190 to 200 left as Nothing. Most groups put
    ''' the numbered keys first and the group's plural key right after them; limiter1 to limiter12
    ''' fill 0 to 11 and limitersettings fills 12.
    ''' </summary>
    Public Function kartatLangSettings() 'chart

        Dim arrayString(200) As String

        Try

            arrayString(0) = ds.Tables("chartsettings").Rows(0)("limiter1")
            arrayString(1) = ds.Tables("chartsettings").Rows(0)("limiter2") ' Limiter values
            arrayString(2) = ds.Tables("chartsettings").Rows(0)("limiter3")
            arrayString(3) = ds.Tables("chartsettings").Rows(0)("limiter4")
            arrayString(4) = ds.Tables("chartsettings").Rows(0)("limiter5")
            arrayString(5) = ds.Tables("chartsettings").Rows(0)("limiter6")
            arrayString(6) = ds.Tables("chartsettings").Rows(0)("limiter7")
            arrayString(7) = ds.Tables("chartsettings").Rows(0)("limiter8")
            arrayString(8) = ds.Tables("chartsettings").Rows(0)("limiter9")
            arrayString(9) = ds.Tables("chartsettings").Rows(0)("limiter10")
            arrayString(10) = ds.Tables("chartsettings").Rows(0)("limiter11")
            arrayString(11) = ds.Tables("chartsettings").Rows(0)("limiter12")
            arrayString(12) = ds.Tables("chartsettings").Rows(0)("limitersettings")

            ' fuelN sits at 12 + N for N from 1 to 7 (13 to 19), with fuelsettings at 20; fuel8 to
            ' fuel10 are read at the tail, at 187 to 189.
            arrayString(13) = ds.Tables("chartsettings").Rows(0)("fuel1")
            arrayString(14) = ds.Tables("chartsettings").Rows(0)("fuel2") 'Fuel settings
            arrayString(15) = ds.Tables("chartsettings").Rows(0)("fuel3") 'Fuel settings
            arrayString(16) = ds.Tables("chartsettings").Rows(0)("fuel4") 'Fuel settings
            arrayString(17) = ds.Tables("chartsettings").Rows(0)("fuel5") 'Fuel settings
            arrayString(18) = ds.Tables("chartsettings").Rows(0)("fuel6") 'Fuel settings
            arrayString(19) = ds.Tables("chartsettings").Rows(0)("fuel7") 'Fuel settings
            arrayString(20) = ds.Tables("chartsettings").Rows(0)("fuelsettings")

            ' lambdasettingN sits at 20 + N, so lambdasetting20 lands at 40 and lambdasettings at
            ' 41.
            arrayString(21) = ds.Tables("chartsettings").Rows(0)("lambdasetting1")
            arrayString(22) = ds.Tables("chartsettings").Rows(0)("lambdasetting2")
            arrayString(23) = ds.Tables("chartsettings").Rows(0)("lambdasetting3")
            arrayString(24) = ds.Tables("chartsettings").Rows(0)("lambdasetting4")
            arrayString(25) = ds.Tables("chartsettings").Rows(0)("lambdasetting5")
            arrayString(26) = ds.Tables("chartsettings").Rows(0)("lambdasetting6")
            arrayString(27) = ds.Tables("chartsettings").Rows(0)("lambdasetting7")
            arrayString(28) = ds.Tables("chartsettings").Rows(0)("lambdasetting8")
            arrayString(29) = ds.Tables("chartsettings").Rows(0)("lambdasetting9")
            arrayString(30) = ds.Tables("chartsettings").Rows(0)("lambdasetting10")
            arrayString(31) = ds.Tables("chartsettings").Rows(0)("lambdasetting11")
            arrayString(32) = ds.Tables("chartsettings").Rows(0)("lambdasetting12")
            arrayString(33) = ds.Tables("chartsettings").Rows(0)("lambdasetting13")
            arrayString(34) = ds.Tables("chartsettings").Rows(0)("lambdasetting14")
            arrayString(35) = ds.Tables("chartsettings").Rows(0)("lambdasetting15")
            arrayString(36) = ds.Tables("chartsettings").Rows(0)("lambdasetting16")
            arrayString(37) = ds.Tables("chartsettings").Rows(0)("lambdasetting17")
            arrayString(38) = ds.Tables("chartsettings").Rows(0)("lambdasetting18")
            arrayString(39) = ds.Tables("chartsettings").Rows(0)("lambdasetting19")
            arrayString(40) = ds.Tables("chartsettings").Rows(0)("lambdasetting20")
            arrayString(41) = ds.Tables("chartsettings").Rows(0)("lambdasettings")

            ' ignitionsettingN sits at 41 + N for 1 to 7 (42 to 48), with ignitionsettings at 49;
            ' settings 8 to 10 come later at 181 to 183.
            arrayString(42) = ds.Tables("chartsettings").Rows(0)("ignitionsetting1")
            arrayString(43) = ds.Tables("chartsettings").Rows(0)("ignitionsetting2")
            arrayString(44) = ds.Tables("chartsettings").Rows(0)("ignitionsetting3")
            arrayString(45) = ds.Tables("chartsettings").Rows(0)("ignitionsetting4")
            arrayString(46) = ds.Tables("chartsettings").Rows(0)("ignitionsetting5")
            arrayString(47) = ds.Tables("chartsettings").Rows(0)("ignitionsetting6")
            arrayString(48) = ds.Tables("chartsettings").Rows(0)("ignitionsetting7")
            arrayString(49) = ds.Tables("chartsettings").Rows(0)("ignitionsettings")

            ' basicsettingN sits at 49 + N (50 to 56), with basicsettings at 57.
            arrayString(50) = ds.Tables("chartsettings").Rows(0)("basicsetting1")
            arrayString(51) = ds.Tables("chartsettings").Rows(0)("basicsetting2")
            arrayString(52) = ds.Tables("chartsettings").Rows(0)("basicsetting3")
            arrayString(53) = ds.Tables("chartsettings").Rows(0)("basicsetting4")
            arrayString(54) = ds.Tables("chartsettings").Rows(0)("basicsetting5")
            arrayString(55) = ds.Tables("chartsettings").Rows(0)("basicsetting6")
            arrayString(56) = ds.Tables("chartsettings").Rows(0)("basicsetting7")
            arrayString(57) = ds.Tables("chartsettings").Rows(0)("basicsettings")

            ' dlsettingN sits at 57 + N (58 to 62), with dlsettings at 63.
            arrayString(58) = ds.Tables("chartsettings").Rows(0)("dlsetting1")
            arrayString(59) = ds.Tables("chartsettings").Rows(0)("dlsetting2")
            arrayString(60) = ds.Tables("chartsettings").Rows(0)("dlsetting3")
            arrayString(61) = ds.Tables("chartsettings").Rows(0)("dlsetting4")
            arrayString(62) = ds.Tables("chartsettings").Rows(0)("dlsetting5")
            arrayString(63) = ds.Tables("chartsettings").Rows(0)("dlsettings")

            ' outputssettingN sits at 63 + N for 1 to 6 (64 to 69), with outputssettings at 70;
            ' settings 7 to 9 are at 184 to 186.
            arrayString(64) = ds.Tables("chartsettings").Rows(0)("outputssetting1")
            arrayString(65) = ds.Tables("chartsettings").Rows(0)("outputssetting2")
            arrayString(66) = ds.Tables("chartsettings").Rows(0)("outputssetting3")
            arrayString(67) = ds.Tables("chartsettings").Rows(0)("outputssetting4")
            arrayString(68) = ds.Tables("chartsettings").Rows(0)("outputssetting5")
            arrayString(69) = ds.Tables("chartsettings").Rows(0)("outputssetting6")
            arrayString(70) = ds.Tables("chartsettings").Rows(0)("outputssettings")

            ' iscsettingN sits at 70 + N (71 to 78), with iscsettings at 79.
            arrayString(71) = ds.Tables("chartsettings").Rows(0)("iscsetting1")
            arrayString(72) = ds.Tables("chartsettings").Rows(0)("iscsetting2")
            arrayString(73) = ds.Tables("chartsettings").Rows(0)("iscsetting3")
            arrayString(74) = ds.Tables("chartsettings").Rows(0)("iscsetting4")
            arrayString(75) = ds.Tables("chartsettings").Rows(0)("iscsetting5")
            arrayString(76) = ds.Tables("chartsettings").Rows(0)("iscsetting6")
            arrayString(77) = ds.Tables("chartsettings").Rows(0)("iscsetting7")
            arrayString(78) = ds.Tables("chartsettings").Rows(0)("iscsetting8")
            arrayString(79) = ds.Tables("chartsettings").Rows(0)("iscsettings")

            ' boostsettingN sits at 79 + N (80 to 87), with boostsettings at 88.
            arrayString(80) = ds.Tables("chartsettings").Rows(0)("boostsetting1")
            arrayString(81) = ds.Tables("chartsettings").Rows(0)("boostsetting2")
            arrayString(82) = ds.Tables("chartsettings").Rows(0)("boostsetting3")
            arrayString(83) = ds.Tables("chartsettings").Rows(0)("boostsetting4")
            arrayString(84) = ds.Tables("chartsettings").Rows(0)("boostsetting5")
            arrayString(85) = ds.Tables("chartsettings").Rows(0)("boostsetting6")
            arrayString(86) = ds.Tables("chartsettings").Rows(0)("boostsetting7")
            arrayString(87) = ds.Tables("chartsettings").Rows(0)("boostsetting8")
            arrayString(88) = ds.Tables("chartsettings").Rows(0)("boostsettings")

            ' triggersettingN sits at 88 + N, so triggersetting13 lands at 101, and
            ' triggersettings at 102.
            arrayString(89) = ds.Tables("chartsettings").Rows(0)("triggersetting1")
            arrayString(90) = ds.Tables("chartsettings").Rows(0)("triggersetting2")
            arrayString(91) = ds.Tables("chartsettings").Rows(0)("triggersetting3")
            arrayString(92) = ds.Tables("chartsettings").Rows(0)("triggersetting4")
            arrayString(93) = ds.Tables("chartsettings").Rows(0)("triggersetting5")
            arrayString(94) = ds.Tables("chartsettings").Rows(0)("triggersetting6")
            arrayString(95) = ds.Tables("chartsettings").Rows(0)("triggersetting7")
            arrayString(96) = ds.Tables("chartsettings").Rows(0)("triggersetting8")
            arrayString(97) = ds.Tables("chartsettings").Rows(0)("triggersetting9")
            arrayString(98) = ds.Tables("chartsettings").Rows(0)("triggersetting10")
            arrayString(99) = ds.Tables("chartsettings").Rows(0)("triggersetting11")
            arrayString(100) = ds.Tables("chartsettings").Rows(0)("triggersetting12")
            arrayString(101) = ds.Tables("chartsettings").Rows(0)("triggersetting13")
            arrayString(102) = ds.Tables("chartsettings").Rows(0)("triggersettings")

            ' et and ettarget take 103 and 104; etsettingN then sits at 104 + N (105 to 117), with
            ' etsettings at 118.
            arrayString(103) = ds.Tables("chartsettings").Rows(0)("et")
            arrayString(104) = ds.Tables("chartsettings").Rows(0)("ettarget")
            arrayString(105) = ds.Tables("chartsettings").Rows(0)("etsetting1")
            arrayString(106) = ds.Tables("chartsettings").Rows(0)("etsetting2")
            arrayString(107) = ds.Tables("chartsettings").Rows(0)("etsetting3")
            arrayString(108) = ds.Tables("chartsettings").Rows(0)("etsetting4")
            arrayString(109) = ds.Tables("chartsettings").Rows(0)("etsetting5")
            arrayString(110) = ds.Tables("chartsettings").Rows(0)("etsetting6")
            arrayString(111) = ds.Tables("chartsettings").Rows(0)("etsetting7")
            arrayString(112) = ds.Tables("chartsettings").Rows(0)("etsetting8")
            arrayString(113) = ds.Tables("chartsettings").Rows(0)("etsetting9")
            arrayString(114) = ds.Tables("chartsettings").Rows(0)("etsetting10")
            arrayString(115) = ds.Tables("chartsettings").Rows(0)("etsetting11")
            arrayString(116) = ds.Tables("chartsettings").Rows(0)("etsetting12")
            arrayString(117) = ds.Tables("chartsettings").Rows(0)("etsetting13")
            arrayString(118) = ds.Tables("chartsettings").Rows(0)("etsettings")

            ' lcir stands alone at 119, between the et group and the al group.
            arrayString(119) = ds.Tables("chartsettings").Rows(0)("lcir")

            ' alir and alcutoff take 120 and 121; alsettingN sits at 121 + N (122 to 128), with
            ' alsettings at 129.
            arrayString(120) = ds.Tables("chartsettings").Rows(0)("alir") 'Alir
            arrayString(121) = ds.Tables("chartsettings").Rows(0)("alcutoff") 'Al cutoff
            arrayString(122) = ds.Tables("chartsettings").Rows(0)("alsetting1") 'AL setting
            arrayString(123) = ds.Tables("chartsettings").Rows(0)("alsetting2") 'AL setting
            arrayString(124) = ds.Tables("chartsettings").Rows(0)("alsetting3") 'AL setting
            arrayString(125) = ds.Tables("chartsettings").Rows(0)("alsetting4") 'AL setting
            arrayString(126) = ds.Tables("chartsettings").Rows(0)("alsetting5") 'AL setting
            arrayString(127) = ds.Tables("chartsettings").Rows(0)("alsetting6") 'AL setting
            arrayString(128) = ds.Tables("chartsettings").Rows(0)("alsetting7") 'AL setting
            arrayString(129) = ds.Tables("chartsettings").Rows(0)("alsettings") 'AL setting

            ' Boost pairs 2 to 4 alternate pwm and target: pair K takes 130 + 2(K - 2) and the
            ' next slot, so pair 3 fills 132 and 133.
            arrayString(130) = ds.Tables("chartsettings").Rows(0)("boostpwm2")
            arrayString(131) = ds.Tables("chartsettings").Rows(0)("boosttarget2")
            arrayString(132) = ds.Tables("chartsettings").Rows(0)("boostpwm3")
            arrayString(133) = ds.Tables("chartsettings").Rows(0)("boosttarget3")
            arrayString(134) = ds.Tables("chartsettings").Rows(0)("boostpwm4")
            arrayString(135) = ds.Tables("chartsettings").Rows(0)("boosttarget4")

            ' fuelcorr1 to fuelcorr4 take 136 to 139 and ignitioncorr1 to ignitioncorr4 take 140
            ' to 143, four consecutive slots each.
            arrayString(136) = ds.Tables("chartsettings").Rows(0)("fuelcorr1") 'correction values
            arrayString(137) = ds.Tables("chartsettings").Rows(0)("fuelcorr2")
            arrayString(138) = ds.Tables("chartsettings").Rows(0)("fuelcorr3")
            arrayString(139) = ds.Tables("chartsettings").Rows(0)("fuelcorr4")

            arrayString(140) = ds.Tables("chartsettings").Rows(0)("ignitioncorr1")
            arrayString(141) = ds.Tables("chartsettings").Rows(0)("ignitioncorr2")
            arrayString(142) = ds.Tables("chartsettings").Rows(0)("ignitioncorr3")
            arrayString(143) = ds.Tables("chartsettings").Rows(0)("ignitioncorr4")

            ' Unlike the groups above, the inputs header comes first at 144, followed by
            ' inputsetting1 to inputsetting6 at 145 to 150.
            arrayString(144) = ds.Tables("chartsettings").Rows(0)("inputsetting_header") 'inputs
            arrayString(145) = ds.Tables("chartsettings").Rows(0)("inputsetting1")
            arrayString(146) = ds.Tables("chartsettings").Rows(0)("inputsetting2")
            arrayString(147) = ds.Tables("chartsettings").Rows(0)("inputsetting3")
            arrayString(148) = ds.Tables("chartsettings").Rows(0)("inputsetting4")
            arrayString(149) = ds.Tables("chartsettings").Rows(0)("inputsetting5")
            arrayString(150) = ds.Tables("chartsettings").Rows(0)("inputsetting6")

            'cam 1 settings
            arrayString(151) = ds.Tables("chartsettings").Rows(0)("nokka1asetus1")
            ' nokka1asetusN sits at 150 + N (151 to 163) with its header at 164; the nokka2asetus
            ' keys repeat the layout at 164 + N (165 to 177) with their header at 178.
            arrayString(152) = ds.Tables("chartsettings").Rows(0)("nokka1asetus2")
            arrayString(153) = ds.Tables("chartsettings").Rows(0)("nokka1asetus3")
            arrayString(154) = ds.Tables("chartsettings").Rows(0)("nokka1asetus4")
            arrayString(155) = ds.Tables("chartsettings").Rows(0)("nokka1asetus5")
            arrayString(156) = ds.Tables("chartsettings").Rows(0)("nokka1asetus6")
            arrayString(157) = ds.Tables("chartsettings").Rows(0)("nokka1asetus7")
            arrayString(158) = ds.Tables("chartsettings").Rows(0)("nokka1asetus8")
            arrayString(159) = ds.Tables("chartsettings").Rows(0)("nokka1asetus9")
            arrayString(160) = ds.Tables("chartsettings").Rows(0)("nokka1asetus10")
            arrayString(161) = ds.Tables("chartsettings").Rows(0)("nokka1asetus11")
            arrayString(162) = ds.Tables("chartsettings").Rows(0)("nokka1asetus12")
            arrayString(163) = ds.Tables("chartsettings").Rows(0)("nokka1asetus13")
            arrayString(164) = ds.Tables("chartsettings").Rows(0)("nokka1asetus_header")

            'cam 2 settings
            arrayString(165) = ds.Tables("chartsettings").Rows(0)("nokka2asetus1")
            arrayString(166) = ds.Tables("chartsettings").Rows(0)("nokka2asetus2")
            arrayString(167) = ds.Tables("chartsettings").Rows(0)("nokka2asetus3")
            arrayString(168) = ds.Tables("chartsettings").Rows(0)("nokka2asetus4")
            arrayString(169) = ds.Tables("chartsettings").Rows(0)("nokka2asetus5")
            arrayString(170) = ds.Tables("chartsettings").Rows(0)("nokka2asetus6")
            arrayString(171) = ds.Tables("chartsettings").Rows(0)("nokka2asetus7")
            arrayString(172) = ds.Tables("chartsettings").Rows(0)("nokka2asetus8")
            arrayString(173) = ds.Tables("chartsettings").Rows(0)("nokka2asetus9")
            arrayString(174) = ds.Tables("chartsettings").Rows(0)("nokka2asetus10")
            arrayString(175) = ds.Tables("chartsettings").Rows(0)("nokka2asetus11")
            arrayString(176) = ds.Tables("chartsettings").Rows(0)("nokka2asetus12")
            arrayString(177) = ds.Tables("chartsettings").Rows(0)("nokka2asetus13")
            arrayString(178) = ds.Tables("chartsettings").Rows(0)("nokka2asetus_header")

            arrayString(179) = ds.Tables("chartsettings").Rows(0)("nokka1asetusarvo_header") 'cam 1 and 2 header
            ' The two asetusarvo headers take 179 and 180, after both nokka groups rather than
            ' inside them.
            arrayString(180) = ds.Tables("chartsettings").Rows(0)("nokka2asetusarvo_header") 'cam 1 and 2 header 

            ' Later members of earlier groups are read at the tail: ignitionsetting8 is at 181,
            ' not next to ignitionsetting7 at 48, because 49 already holds ignitionsettings, and
            ' this keeps every earlier index where it was.
            arrayString(181) = ds.Tables("chartsettings").Rows(0)("ignitionsetting8")
            arrayString(182) = ds.Tables("chartsettings").Rows(0)("ignitionsetting9")
            arrayString(183) = ds.Tables("chartsettings").Rows(0)("ignitionsetting10")

            arrayString(184) = ds.Tables("chartsettings").Rows(0)("outputssetting7")
            arrayString(185) = ds.Tables("chartsettings").Rows(0)("outputssetting8")
            arrayString(186) = ds.Tables("chartsettings").Rows(0)("outputssetting9")

            arrayString(187) = ds.Tables("chartsettings").Rows(0)("fuel8")
            arrayString(188) = ds.Tables("chartsettings").Rows(0)("fuel9")
            arrayString(189) = ds.Tables("chartsettings").Rows(0)("fuel10")


        Catch ex As Exception
            ' A single missing key stops the fill: if lambdasetting5 (index 25) were absent, slots
            ' 25 to 189 would all come back as Nothing. Only the stack trace is shown.
            MsgBox(ex.StackTrace, MsgBoxStyle.Critical, "ChartSettings: Language File error!")
        End Try

        ' Returned after success or a handled failure alike, so callers indexing up to 189 receive
        ' Nothing, not an exception, for any slot the fill did not reach.
        Return arrayString
    End Function

End Class
End Namespace
