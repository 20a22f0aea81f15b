' Opens the right editor for the selected child node of the main tree. The choice depends on the
' child's record type, its parent's record type and the document types of both. A person or
' business under a document, research item or image opens the detail form for the parent's
' document type, but only when bForceEditDetails is True; that form gets the child's LinkID and
' uses its Column2 text as the caption. In every other case a person or business opens its base
' editor, keyed by the grid's current row when grdMain is visible and by the tree record's ID when
' it is not. Documents, research items, repositories, sources and images open their own editors in
' update mode, keyed by the tree record's ID.
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports Devart.Data.SQLite

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Note taking"

    ''' <summary>
    ''' TreeRec is passed ByRef, but the method only reads it. bForceEditDetails decides whether a
    ''' person or business child opens as a line of its parent document or in its own base editor.
    ''' </summary>
    Private Sub EditTreeChild(ByRef TreeRec As cTreeRecords, ByVal bForceEditDetails As Boolean)
        ' The parent comes from vtMain's current selection, not from TreeRec, so TreeRec should be
        ' the record of the selected row. The selected row must have a parent row, because its
        ' Item is read with no check and before any branch runs.
        Dim ParentTree As cTreeRecords = vtMain.SelectedRow.ParentRow.Item
        ' ChildType drives the outer Select. ParentType matters only in the person and business
        ' branch.
        Dim ChildType As MTreeLogic.eTypeRecord = TreeRec.RecType
        Dim ParentType As MTreeLogic.eTypeRecord = ParentTree.RecType

        'All we have to set is DocType or ChildType so we know which 
        'table to get the values from

        Dim childDocType As CBLDoc.DocTypeEnum = TreeRec.DocType
        ' ParentDocType picks the detail form in the forced person and business branches.
        ' childDocType is used only when the child is itself a document, research item, source or
        ' image.
        Dim ParentDocType As CBLDoc.DocTypeEnum = ParentTree.DocType

        Dim sql As String = ""

        ' A record type with no case here, for example one not listed below, falls through and
        ' nothing opens.
        Select Case ChildType
            Case MTreeLogic.eTypeRecord.Person, MTreeLogic.eTypeRecord.Business
                Dim cmd As OleDbCommand = MCommon.gclsDAClooz.Connection.CreateCommand()

                ' The detail forms are opened by LinkID, while the base editors further down use
                ' TreeRec.ID or the grid row. The two paths therefore look the record up by
                ' different keys.
                Dim childID As Integer = TreeRec.LinkID ' ID of child

                ' This text becomes the caption of whichever detail form opens.
                Dim child As String = TreeRec.Column2 ' text of child

                ' Document and research parents share the document-type switch below; a research
                ' parent reaches the dtResearch case. Example: a person under a 1850 census
                ' document with bForceEditDetails True opens frm1850Detail, while the same call
                ' with False falls to the base person editor.
                If bForceEditDetails = True And (ParentType = MTreeLogic.eTypeRecord.Document Or ParentType = MTreeLogic.eTypeRecord.Research) Then
                    ' Each case creates a new detail form, sets its caption, and calls ShowModal
                    ' with a fresh instance of the parent's document form, the child's LinkID and
                    ' -1. A parent document type with no case here opens nothing and the method
                    ' returns with no message.
                    Select Case ParentDocType

                        Case CBLDoc.DocTypeEnum.dtUS1790Census

                            Dim objDetail As New frm1790Detail
                            objDetail.Text = child
                            ' Detail forms that serve a single census take the three-argument
                            ' ShowModal with no document type.
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1800Census

                            Dim objDetail As New frm1800Detail
                            objDetail.Text = child
                            ' frm1800Detail serves both the 1800 and 1810 censuses, so
                            ' ParentDocType is passed to tell the form which census it is editing.
                            objDetail.ShowModal(New frmUSCensus, childID, ParentDocType, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1810Census

                            Dim objDetail As New frm1800Detail
                            objDetail.Text = child
                            ' The form and call are the same as in the 1800 case; ParentDocType is
                            ' the only difference between the two.
                            objDetail.ShowModal(New frmUSCensus, childID, ParentDocType, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1820Census

                            Dim objDetail As New frm1820Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1830Census

                            Dim objDetail As New frm1830Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1840Census

                            Dim objDetail As New frm1840Detail
                            ' The year box is filled with 1840 before ShowModal is called.
                            ' frm1840Detail is also used for the all-census head-of-household
                            ' lines, which leave the year box open.
                            objDetail.txtYear.Text = "1840"
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1850AgCensus

                            Dim objDetail As New frm1850AgDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1850Census

                            Dim objDetail As New frm1850Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1850ManCensus

                            Dim objDetail As New frm1850ManDetail
                            objDetail.Text = child
                            ' frm1850ManDetail also opens the 1860 manufacturing lines, so the
                            ' document type is passed as a literal here and in that case.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1850ManCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1850MortCensus

                            Dim objDetail As New frm1850MortDetail
                            objDetail.Text = child
                            ' frm1850MortDetail is shared with the 1860 mortality census in the
                            ' same way, and the literal type tells the two years apart.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1850MortCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1860AgCensus

                            Dim objDetail As New frm1860AgDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1860Census

                            Dim objDetail As New frm1860Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1860ManCensus

                            Dim objDetail As New frm1850ManDetail
                            objDetail.Text = child
                            ' This reuses the 1850 manufacturing form; the dtUS1860ManCensus
                            ' argument is the only difference from the 1850 call.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1860ManCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1860MortCensus

                            Dim objDetail As New frm1850MortDetail
                            objDetail.Text = child
                            ' This reuses the 1850 mortality form, and dtUS1860MortCensus marks
                            ' these lines as 1860 ones.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1860MortCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1870AgCensus

                            Dim objDetail As New frm1870AgDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1870Census

                            Dim objDetail As New frm1870Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1870MortCensus

                            Dim objDetail As New frm1870MortDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1870ManCensus

                            Dim objDetail As New frm1870ManDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1880Census

                            Dim objDetail As New frm1880Detail
                            objDetail.Text = child
                            ' frm1880Detail also opens 1885 census lines, so each of the two cases
                            ' passes its own type.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1880Census, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1880AgCensus

                            Dim objDetail As New frm1880AgDetail
                            objDetail.Text = child
                            ' The 1880 and 1885 agricultural censuses share frm1880AgDetail and
                            ' are told apart by the type passed.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1880AgCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1880ManCensus1

                            Dim objDetail As New frm1880ManDetail
                            objDetail.Text = child
                            ' The 1880 and 1885 ManCensus1 types share frm1880ManDetail. No detail
                            ' case opens a ManCensus2 type.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1880MortCensus

                            Dim objDetail As New frm1880MortDetail
                            objDetail.Text = child
                            ' The 1880 and 1885 mortality censuses share frm1880MortDetail, each
                            ' passing its own type.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1880MortCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1880DDDCensus

                            Dim objDetail As New frm1880DDDDetail
                            objDetail.Text = child
                            ' The DDD census has its own form and passes no type.
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1885Census

                            Dim objDetail As New frm1880Detail
                            objDetail.Text = child
                            ' This is the 1885 counterpart of the 1880 population case: same form,
                            ' different type.
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1885Census, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1885AgCensus

                            Dim objDetail As New frm1880AgDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1885AgCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1885ManCensus1

                            Dim objDetail As New frm1880ManDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1885MortCensus

                            Dim objDetail As New frm1880MortDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, CBLDoc.DocTypeEnum.dtUS1885MortCensus, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1890Census

                            Dim objDetail As New frm1890Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        ' The all-census documents keep their lines in the 1840 and 1900 tables and
                        ' open them as frm0000All does, with the year left to the user.
                        Case CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold

                            Dim objDetail As New frm1840Detail
                            objDetail.Text = child
                            ' Unlike the 1840 census case, the year box is enabled and not filled.
                            ' The parent form passed is frm0000All rather than frmUSCensus.
                            objDetail.txtYear.Enabled = True
                            objDetail.ShowModal(New frm0000All, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtAllCensusesEveryMember

                            Dim objDetail As New frm1900Detail
                            objDetail.Text = child
                            ' frm1900Detail is unlocked here for the every-member documents, so
                            ' the 1900 case below must lock and fill the year itself.
                            objDetail.txtYear.Enabled = True
                            objDetail.ShowModal(New frm0000All, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1900Census

                            Dim objDetail As New frm1900Detail
                            objDetail.Text = child
                            ' The 1900 census sets Enabled explicitly instead of relying on the
                            ' form's default, because the same form is opened unlocked in the
                            ' every-member case just above.
                            objDetail.txtYear.Enabled = False
                            objDetail.txtYear.Text = "1900"
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1910Census

                            Dim objDetail As New frm1910Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1920Census

                            Dim objDetail As New frm1920Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1930Census

                            Dim objDetail As New frm1930Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUS1940Census

                            Dim objDetail As New frm1940Detail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUSCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1841Census

                            Dim objDetail As New frm1841UKDetail
                            objDetail.Text = child
                            ' UK census lines pass a new frmUKCensus as the parent form and no
                            ' document type.
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1851Census

                            Dim objDetail As New frm1851UKDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        ' The 1861, 1871 and 1881 UK censuses all open frm1871UKDetail with
                        ' identical arguments, so nothing in these calls distinguishes the three
                        ' years.
                        Case CBLDoc.DocTypeEnum.dtUK1861Census : Dim objDetail As New frm1871UKDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1871Census : Dim objDetail As New frm1871UKDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1881Census : Dim objDetail As New frm1871UKDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1891Census

                            Dim objDetail As New frm1891UKDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1901Census

                            Dim objDetail As New frm1901UKDetail
                            objDetail.Text = child
                            ' The 1891, 1901 and 1911 UK censuses each have their own detail form.
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtUK1911Census

                            Dim objDetail As New frm1911UKDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmUKCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, CBLDoc.DocTypeEnum.dtFR1856Census, CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census

                            ' Seven French census years share frm1831FranceDetail, and no document
                            ' type is passed, so the call is the same for all seven.
                            Dim objDetail As New frm1831FranceDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmFranceCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtFR1851Census

                            Dim objDetail As New frm1851FranceDetail
                            objDetail.Text = child
                            ' The 1851 French census has its own form, even though the years on
                            ' either side of it use the shared form above.
                            objDetail.ShowModal(New frmFranceCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census

                            Dim objDetail As New frm1872FranceDetail
                            objDetail.Text = child
                            ' The 1872 and 1876 French censuses share frm1872FranceDetail.
                            objDetail.ShowModal(New frmFranceCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, CBLDoc.DocTypeEnum.dtFR1901Census

                            Dim objDetail As New frm1886FranceDetail
                            objDetail.Text = child
                            ' Five French census years, from 1881 to 1901, share
                            ' frm1886FranceDetail with identical calls.
                            objDetail.ShowModal(New frmFranceCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtGR1819Census

                            Dim objDetail As New frm1819GermanyDetail
                            objDetail.Text = child
                            ' The German and Irish census lines below each pass their own
                            ' country's census form as the parent form.
                            objDetail.ShowModal(New frmGermanyCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtIR1901Census

                            Dim objDetail As New frm1901IrelandDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmIrishCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtIR1911Census

                            Dim objDetail As New frm1911IrelandDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmIrishCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtNRW1801Census
                            Dim objDetail As New frm1801NorwayDetail
                            objDetail.Text = child
                            ' Each Norwegian census year has its own detail form, and all of them
                            ' pass a new frmNorwayCensus.
                            objDetail.ShowModal(New frmNorwayCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtNRW1865Census
                            Dim objDetail As New frm1865NorwayDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmNorwayCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtNRW1875Census
                            Dim objDetail As New frm1875NorwayDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmNorwayCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtNRW1900Census
                            Dim objDetail As New frm1900NorwayDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmNorwayCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1836Census

                            Dim objDetail As New frm1836CanadaDetail
                            objDetail.Text = child
                            ' Canadian census lines pass a new frmCanadaCensus. Only the 1871 and
                            ' 1881 population cases pass a document type.
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1851Census

                            Dim objDetail As New frm1851CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1861AgCensus

                            Dim objDetail As New frm1861AgCanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1861Census

                            Dim objDetail As New frm1861CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1871AgCensus

                            Dim objDetail As New frm1871AgCanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1871BldgCensus

                            Dim objDetail As New frm1871BldgCanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1871Census

                            Dim objDetail As New frm1871CanadaDetail
                            objDetail.Text = child
                            ' frm1871CanadaDetail is reused for the 1881 census below, which is
                            ' why the type is passed in this case.
                            objDetail.ShowModal(New frmCanadaCensus, childID, CBLDoc.DocTypeEnum.dtCAN1871Census, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1881Census

                            Dim objDetail As New frm1871CanadaDetail
                            objDetail.Text = child
                            ' For 1881, the married, read and write boxes are disabled before
                            ' ShowModal is called; this is the only change from the 1871 call.
                            objDetail.chkMarried.Enabled = False
                            objDetail.chkRead.Enabled = False
                            objDetail.chkWrite.Enabled = False
                            ' Because dtCAN1871Census is passed rather than an 1881 type, any
                            ' type-dependent logic in the form treats these lines as 1871 ones.
                            objDetail.ShowModal(New frmCanadaCensus, childID, CBLDoc.DocTypeEnum.dtCAN1871Census, -1)


                        Case CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus

                            Dim objDetail As New frm1871CanadaIndustryDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1871MortCensus

                            Dim objDetail As New frm1871CanadaMortDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1871ManCensus

                            Dim objDetail As New frm1871ManCanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1891Census
                            ' From 1891 onward, each Canadian census type has its own detail form
                            ' and passes no type.
                            Dim objDetail As New frm1891CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1901BldgCensus
                            Dim objDetail As New frm1901BldgCanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)


                        Case CBLDoc.DocTypeEnum.dtCAN1901Census
                            Dim objDetail As New frm1901CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1906Census
                            Dim objDetail As New frm1906CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1911Census
                            Dim objDetail As New frm1911CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1916Census
                            Dim objDetail As New frm1916CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1921Census
                            Dim objDetail As New frm1921CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1921CensusNL
                            ' The 1921 NL census uses a different form from the 1921 census just
                            ' above, although both are shown over frmCanadaCensus.
                            Dim objDetail As New frm1921NLCanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1935CensusNL
                            Dim objDetail As New frm1935CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCAN1945CensusNL
                            Dim objDetail As New frm1945CanadaDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmCanadaCensus, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtIrishTithe

                            Dim objDetail As New frmTitheDetail
                            objDetail.Text = child
                            ' The Irish tithe case and the non-census record cases after it pass a
                            ' new frmDocument as the parent form instead of a census form.
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtIrishValuation

                            Dim objDetail As New frmValuationDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtTaxRecord
                            ' Tax records are the first of several types with separate person and
                            ' business forms. ChildType can only be Person or Business in this
                            ' branch, so exactly one of the two branches runs.
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmTaxDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDocument, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmTaxBusDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDocument, childID, -1)
                            End If

                        Case CBLDoc.DocTypeEnum.dtVotersList

                            Dim objDetail As New frmVoterDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtGenericDocument
                            ' Generic documents split on ChildType in the same way, into
                            ' frmDocumentDetail and frmDocumentBusDetail.
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmDocumentDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDocument, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmDocumentBusDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDocument, childID, -1)
                            End If
                        Case CBLDoc.DocTypeEnum.dtBirthRecord

                            Dim objDetail As New frmBirthDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtCorrespondence

                            Dim objDetail As New frmCorrDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtDeathRecord
                            Dim objDetail As New frmDeathDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtDeed
                            ' Deeds split on ChildType into person and business detail forms, both
                            ' shown over frmDocument.
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmDeedDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDocument, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmDeedBusDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDocument, childID, -1)
                            End If
                        Case CBLDoc.DocTypeEnum.dtFuneralRecord

                            Dim objDetail As New frmBurialDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtMarriageRecord

                            Dim objDetail As New frmMarriageDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtNaturalization

                            Dim objDetail As New frmNaturalizeDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtPassengerListEarly
                            ' Early and later passenger lists open different detail forms,
                            ' frmPassengerEarlyDetail and frmPassengerDetail.
                            Dim objDetail As New frmPassengerEarlyDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtPassengerListLater

                            Dim objDetail As New frmPassengerDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtSSDI

                            Dim objDetail As New frmSSDIDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDocument, childID, -1)


                        Case CBLDoc.DocTypeEnum.dtDirFarm

                            Dim objDetail As New frmDirectoryDetailFarm
                            objDetail.Text = child
                            ' Directory lines pass a new frmDirectory as the parent form, with
                            ' separate forms for farm, business farm, population, business
                            ' population, religious and school directories.
                            objDetail.ShowModal(New frmDirectory, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtDirBusFarm

                            Dim objDetail As New frmDirectoryBusDetailFarm
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDirectory, childID, -1)

                            '---note that LinkID here will be an integer
                        Case CBLDoc.DocTypeEnum.dtDirPopulation

                            Dim objDetail As New frmDirectoryDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDirectory, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtDirBusPopulation

                            Dim objDetail As New frmDirectoryBusDetail
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDirectory, childID, -1)
                        Case CBLDoc.DocTypeEnum.dtDirReligious

                            Dim objDetail As New frmDirectoryDetailReligious
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDirectory, childID, -1)
                            '---note that LinkID here will be an integer

                        Case CBLDoc.DocTypeEnum.dtDirSchool

                            Dim objDetail As New frmDirectoryDetailSchool
                            objDetail.Text = child
                            objDetail.ShowModal(New frmDirectory, childID, -1)

                        Case CBLDoc.DocTypeEnum.dtBuilding
                            ' Buildings also pass frmDirectory as the parent form and split on
                            ' ChildType into people and business forms.
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmBuildingPeopleDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDirectory, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmBuildingBusinessDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmDirectory, childID, -1)
                            End If
                        Case CBLDoc.DocTypeEnum.dtResearch
                            ' Lines under a research parent open frmResearchPeople or
                            ' frmResearchBusiness over a new frmResearch.
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmResearchPeople
                                objDetail.Text = child
                                objDetail.ShowModal(New frmResearch, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmResearchBusiness
                                objDetail.Text = child
                                objDetail.ShowModal(New frmResearch, childID, -1)
                            End If
                    End Select
                ElseIf bForceEditDetails = True And ParentType = MTreeLogic.eTypeRecord.Image Then
                    Select Case ParentDocType

                        Case CBLDoc.DocTypeEnum.dtMap
                            ' Maps and photos both pass a new frmPhoto as the parent form and
                            ' choose the person or business variant from ChildType.
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmMapDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmPhoto, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmMapBusDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmPhoto, childID, -1)
                            End If
                        Case CBLDoc.DocTypeEnum.dtPhoto
                            If ChildType = MTreeLogic.eTypeRecord.Person Then
                                Dim objDetail As New frmPhotoDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmPhoto, childID, -1)
                            ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                                Dim objDetail As New frmPhotoBusDetail
                                objDetail.Text = child
                                objDetail.ShowModal(New frmPhoto, childID, -1)
                            End If
                    End Select

                Else
                    ' This branch is reached when details are not forced, or when the parent is
                    ' not a document, research item or image. The person or business then opens in
                    ' its base editor instead of a line form.
                    If ChildType = MTreeLogic.eTypeRecord.Person Then
                        Dim objfrmPerson As New frmBasePerson
                        Dim m_ID As Integer

                        ' When the main grid is visible, its current row is used instead of
                        ' TreeRec, so the person edited is the one selected in the grid, which
                        ' need not be the tree node. When the grid is hidden, the tree record's ID
                        ' is used.
                        If Me.grdMain.Visible = True Then
                            m_ID = Me.grdMain.GetRow.Cells("PersonID").Value
                        Else
                            m_ID = TreeRec.ID
                        End If
                        ' An ID of 0 counts as no selection: a message is shown and the method
                        ' exits without opening anything. For example, a grid row whose PersonID
                        ' is 0 stops here even if TreeRec has a non-zero ID.
                        If m_ID = 0 Then
                            MessageBox.Show("You need to select a person.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim clsP As New CBLPeople
                        ' PersonGet loads the record by ID. PersonManage opens it with the update
                        ' action and the bpEdit processing mode, and the last two arguments are
                        ' passed as Nothing.
                        objfrmPerson.PersonManage(enmActionTypes.atUpdate, clsP.PersonGet(m_ID), frmBasePerson.BasePersonProcessingEnum.bpEdit, Nothing, Nothing)

                    ElseIf ChildType = MTreeLogic.eTypeRecord.Business Then
                        Dim objfrmB As New frmBaseBusiness
                        Dim m_ID As Integer

                        If Me.grdMain.Visible = True Then
                            ' Business rows are read from the "ID" column rather than "PersonID",
                            ' so each branch depends on its own column name in the grid.
                            m_ID = Me.grdMain.GetRow.Cells("ID").Value
                        Else
                            m_ID = TreeRec.ID
                        End If
                        If m_ID = 0 Then
                            MessageBox.Show("You need to select a business.", "Grid Selection Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim clsP As New CBLBusiness
                        ' BusinessManage receives the update action and the record loaded by ID;
                        ' it takes no processing mode, unlike PersonManage.
                        objfrmB.BusinessManage(enmActionTypes.atUpdate, clsP.BusinessGet(m_ID))

                    End If
                End If

            ' A document node opens its whole-document editor in update mode, keyed by TreeRec.ID.
            ' childDocType picks the form, and a type with no case opens nothing.
            Case MTreeLogic.eTypeRecord.Document
                Select Case childDocType
                    ' All three all-census types open frm0000All, the same form the forced detail
                    ' branch passes as the parent for their lines.
                    Case CBLDoc.DocTypeEnum.dtAllCensuses, CBLDoc.DocTypeEnum.dtAllCensusesHeadOfHousehold, _
                         CBLDoc.DocTypeEnum.dtAllCensusesEveryMember
                        Dim frm As New frm0000All
                        ' The census-style forms take the action first and the document type
                        ' second, then the ID and an empty string. frmDocument, frmDirectory,
                        ' frmResearch and frmPhoto take the document type first, so each call must
                        ' match its form's argument order.
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")
                    Case CBLDoc.DocTypeEnum.dtUK1841Census, CBLDoc.DocTypeEnum.dtUK1851Census, CBLDoc.DocTypeEnum.dtUK1861Census, CBLDoc.DocTypeEnum.dtUK1871Census, _
                         CBLDoc.DocTypeEnum.dtUK1881Census, CBLDoc.DocTypeEnum.dtUK1891Census, CBLDoc.DocTypeEnum.dtUK1901Census, CBLDoc.DocTypeEnum.dtUK1911Census
                        Dim frm As New frmUKCensus
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")
                    Case CBLDoc.DocTypeEnum.dtFR1831Census, CBLDoc.DocTypeEnum.dtFR1836Census, _
                        CBLDoc.DocTypeEnum.dtFR1841Census, CBLDoc.DocTypeEnum.dtFR1846Census, _
                        CBLDoc.DocTypeEnum.dtFR1851Census, CBLDoc.DocTypeEnum.dtFR1856Census, _
                        CBLDoc.DocTypeEnum.dtFR1861Census, CBLDoc.DocTypeEnum.dtFR1866Census, _
                        CBLDoc.DocTypeEnum.dtFR1872Census, CBLDoc.DocTypeEnum.dtFR1876Census, _
                        CBLDoc.DocTypeEnum.dtFR1881Census, CBLDoc.DocTypeEnum.dtFR1886Census, _
                        CBLDoc.DocTypeEnum.dtFR1891Census, CBLDoc.DocTypeEnum.dtFR1896Census, _
                        CBLDoc.DocTypeEnum.dtFR1901Census
                        Dim frm As New frmFranceCensus
                        ' All fifteen French census years open the one frmFranceCensus, which
                        ' receives the exact year through childDocType.
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")
                    Case CBLDoc.DocTypeEnum.dtGR1819Census
                        Dim frm As New frmGermanyCensus
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")
                    Case CBLDoc.DocTypeEnum.dtIR1901Census, CBLDoc.DocTypeEnum.dtIR1911Census
                        Dim frm As New frmIrishCensus
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")

                    Case CBLDoc.DocTypeEnum.dtNRW1801Census, CBLDoc.DocTypeEnum.dtNRW1865Census, CBLDoc.DocTypeEnum.dtNRW1875Census, CBLDoc.DocTypeEnum.dtNRW1900Census
                        Dim frm As New frmNorwayCensus
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")

                    Case CBLDoc.DocTypeEnum.dtCAN1836Census, CBLDoc.DocTypeEnum.dtCAN1851Census, CBLDoc.DocTypeEnum.dtCAN1861Census, CBLDoc.DocTypeEnum.dtCAN1871Census, CBLDoc.DocTypeEnum.dtCAN1881Census, _
                        CBLDoc.DocTypeEnum.dtCAN1891Census, CBLDoc.DocTypeEnum.dtCAN1901Census, CBLDoc.DocTypeEnum.dtCAN1921CensusNL, _
                        CBLDoc.DocTypeEnum.dtCAN1935CensusNL, CBLDoc.DocTypeEnum.dtCAN1945CensusNL, _
                        CBLDoc.DocTypeEnum.dtCAN1871AgCensus, CBLDoc.DocTypeEnum.dtCAN1871BldgCensus, _
                        CBLDoc.DocTypeEnum.dtCAN1901BldgCensus, CBLDoc.DocTypeEnum.dtCAN1871IndustrialCensus, _
                        CBLDoc.DocTypeEnum.dtCAN1871MortCensus, CBLDoc.DocTypeEnum.dtCAN1861AgCensus, _
                        CBLDoc.DocTypeEnum.dtCAN1871ManCensus, CBLDoc.DocTypeEnum.dtCAN1906Census, CBLDoc.DocTypeEnum.dtCAN1911Census, _
                        CBLDoc.DocTypeEnum.dtCAN1916Census, CBLDoc.DocTypeEnum.dtCAN1921Census
                        Dim frm As New frmCanadaCensus
                        ' Every listed Canadian type, including the agricultural, building,
                        ' industrial, mortality and manufacturing ones, opens frmCanadaCensus.
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")

                    Case CBLDoc.DocTypeEnum.dtUS1790Census, CBLDoc.DocTypeEnum.dtUS1800Census, CBLDoc.DocTypeEnum.dtUS1820Census, _
                        CBLDoc.DocTypeEnum.dtUS1830Census, CBLDoc.DocTypeEnum.dtUS1840Census, CBLDoc.DocTypeEnum.dtUS1850Census, CBLDoc.DocTypeEnum.dtUS1850ManCensus, _
                        CBLDoc.DocTypeEnum.dtUS1850MortCensus, CBLDoc.DocTypeEnum.dtUS1860AgCensus, CBLDoc.DocTypeEnum.dtUS1860Census, CBLDoc.DocTypeEnum.dtUS1870AgCensus, _
                        CBLDoc.DocTypeEnum.dtUS1870Census, CBLDoc.DocTypeEnum.dtUS1870ManCensus, CBLDoc.DocTypeEnum.dtUS1870MortCensus, CBLDoc.DocTypeEnum.dtUS1880AgCensus, _
                        CBLDoc.DocTypeEnum.dtUS1880DDDCensus, CBLDoc.DocTypeEnum.dtUS1880Census, CBLDoc.DocTypeEnum.dtUS1880ManCensus1, CBLDoc.DocTypeEnum.dtUS1880MortCensus, _
                        CBLDoc.DocTypeEnum.dtUS1890Census, CBLDoc.DocTypeEnum.dtUS1900Census, CBLDoc.DocTypeEnum.dtUS1910Census, CBLDoc.DocTypeEnum.dtUS1920Census, _
                        CBLDoc.DocTypeEnum.dtUS1930Census, CBLDoc.DocTypeEnum.dtUS1850AgCensus, CBLDoc.DocTypeEnum.dtUS1810Census, CBLDoc.DocTypeEnum.dtUS1860ManCensus, _
                        CBLDoc.DocTypeEnum.dtUS1860MortCensus, CBLDoc.DocTypeEnum.dtUS1885Census, CBLDoc.DocTypeEnum.dtUS1885ManCensus1, _
                        CBLDoc.DocTypeEnum.dtUS1885MortCensus, CBLDoc.DocTypeEnum.dtUS1885AgCensus, CBLDoc.DocTypeEnum.dtUS1880ManCensus2, CBLDoc.DocTypeEnum.dtUS1885ManCensus2, _
                        CBLDoc.DocTypeEnum.dtUS1940Census
                        Dim frm As New frmUSCensus
                        ' Every US census type listed, population and schedule alike, opens
                        ' frmUSCensus with its own childDocType.
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")

                    Case CBLDoc.DocTypeEnum.dtGenericDocument, CBLDoc.DocTypeEnum.dtBirthRecord, CBLDoc.DocTypeEnum.dtCorrespondence, CBLDoc.DocTypeEnum.dtDeathRecord, _
                        CBLDoc.DocTypeEnum.dtDeed, CBLDoc.DocTypeEnum.dtFuneralRecord, CBLDoc.DocTypeEnum.dtMarriageRecord, CBLDoc.DocTypeEnum.dtNaturalization, _
                        CBLDoc.DocTypeEnum.dtPassengerListEarly, CBLDoc.DocTypeEnum.dtPassengerListLater, CBLDoc.DocTypeEnum.dtSSDI
                        Dim frm As New frmDocument
                        ' Generic, vital, deed, naturalization, passenger and SSDI records open
                        ' frmDocument with the document type first.
                        frm.ShowModal(childDocType, enmActionTypes.atUpdate, TreeRec.ID)

                    Case CBLDoc.DocTypeEnum.dtTaxRecord, CBLDoc.DocTypeEnum.dtDirReligious, CBLDoc.DocTypeEnum.dtDirSchool, _
                        CBLDoc.DocTypeEnum.dtDirPopulation, CBLDoc.DocTypeEnum.dtDirFarm, CBLDoc.DocTypeEnum.dtDirBusPopulation, _
                        CBLDoc.DocTypeEnum.dtDirBusFarm

                        Dim frm As New frmDirectory
                        ' At the document level, tax records open in frmDirectory alongside the
                        ' directory types.
                        frm.ShowModal(childDocType, enmActionTypes.atUpdate, TreeRec.ID)
                    Case CBLDoc.DocTypeEnum.dtIrishValuation, CBLDoc.DocTypeEnum.dtIrishTithe, CBLDoc.DocTypeEnum.dtVotersList
                        Dim frm As New frmDocument
                        ' Irish valuation, tithe and voters list documents open frmDocument with
                        ' the same argument order as the records above.
                        frm.ShowModal(childDocType, enmActionTypes.atUpdate, TreeRec.ID)
                    Case CBLDoc.DocTypeEnum.dtBuilding
                        Dim frm As New frmBuildings
                        ' Buildings open frmBuildings using the census-style order: action, type,
                        ' ID, empty string.
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, TreeRec.ID, "")
                End Select
            Case MTreeLogic.eTypeRecord.Research
                Dim frm As New frmResearch
                ' Research nodes pass their document type straight through; there is no switch on
                ' it.
                frm.ShowModal(childDocType, enmActionTypes.atUpdate, TreeRec.ID)

            Case MTreeLogic.eTypeRecord.Repository

                Dim frm As New frmRepository
                ' Repositories take no document type, only the action, the ID and True.
                frm.ShowModal(enmActionTypes.atUpdate, TreeRec.ID, True)
            Case MTreeLogic.eTypeRecord.Source
                Select Case childDocType
                    Case CBLDoc.DocTypeEnum.dtSourcesBook
                        Dim frm As New frmSourceBook
                        ' Source editors take the ID as a string, so TreeRec.ID goes through CStr.
                        ' The -1 and True after it are the same for every source type.
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesCertificate
                        Dim frm As New frmSourceCertificate
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesDocument
                        ' Document, image and register sources all open frmSourceRegister and are
                        ' told apart only by the childDocType passed in.
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesImage
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesRegister
                        Dim frm As New frmSourceRegister
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesJournal
                        Dim frm As New frmSourceJournal
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesNewspaper
                        Dim frm As New frmSourceNewspaper
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                    Case CBLDoc.DocTypeEnum.dtSourcesWebsite
                        Dim frm As New frmSourceWeb
                        frm.ShowModal(enmActionTypes.atUpdate, childDocType, CStr(TreeRec.ID), -1, True)
                End Select

            Case MTreeLogic.eTypeRecord.Image
                Dim frm As New frmPhoto
                ' Image nodes open frmPhoto with the document type first and a trailing True; the
                ' type can be a map or a photo.
                frm.ShowModal(childDocType, enmActionTypes.atUpdate, TreeRec.ID, True)
        End Select
    End Sub

#End Region

End Class
