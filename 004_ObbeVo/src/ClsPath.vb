' Builds the locations the program needs: web addresses for its pages, and folders on disk for
' data, temporary files, backups and images. Every page property appends one constant file name to
' WebSitePath. WebSitePath builds an http address from the shared server name and an optional port
' read from the private profile settings. InitializeServerName stores the server name once, taking
' it from the Server setting or, if that is absent, working it out from the database path by a UNC
' prefix or a WMI disk query. It must run before any page address is requested. The folder
' properties read settings or the executable's directory on every call and cache nothing.
Imports System.IO

Public Class ClsPath

#Region "Declarations"

    Private Shared _ServerName As String

    '*** PATH FILES

    Private Const PATH_EMPLOYEE_NEW As String = "EmpldsNv.ptw"
    Private Const PATH_EMPLOYEE_EDIT As String = "EmpldsEdtr.ptw"
    Private Const PATH_EMPLOYEE_DELETE As String = "EmpldsElmnr.ptw"
    Private Const PATH_EMPLOYEE_EDIT_GROUP As String = "EmpldsEdtrGrp.ptw"
    Private Const PATH_EMPLOYEES_NOT_FOUND As String = "EmplysNtFnd.ptw"

    Private Const PATH_PERCEPTION_DEDUCTION_NEW As String = "PrcpcnsDdccnsNv.ptw"
    Private Const PATH_PERCEPTION_DEDUCTION_EDIT As String = "PrcpcnsDdccnsEdtr.ptw"

    Private Const PATH_PERIOD_SELECT_WEEK As String = "PrdSmnl.ptw"
    Private Const PATH_PERIOD_SELECT_FORTNIGHT As String = "PrdQncnl.ptw"
    Private Const PATH_PERIOD_SELECT_MONTH As String = "PrdMnsl.ptw"

    Private Const PATH_PERIOD_CREATE_WEEK As String = "PrdSmnlCrcn.ptw"
    Private Const PATH_PERIOD_CREATE_FORTNIGHT As String = "PrdQncnlCrcn.ptw"
    Private Const PATH_PERIOD_CREATE_MONTH As String = "PrdMnslCrcn.ptw"
    Private Const PATH_PERIOD_EDIT_WEEK As String = "PrdSmnlEdcn.ptw"
    Private Const PATH_PERIOD_EDIT_MONTH As String = "PrdMnslEdcnSlccn.ptw"
    Private Const PATH_PERIOD_EDIT_FORTNIGHT As String = "PrdQncnlEdcn.ptw"
    Private Const PATH_PERIODS_NOT_FOUND As String = "PrdNtFnd.ptw"

    Private Const PATH_PERIOD_MOVEMENTS As String = "PrdMvmnts.ptw"

    Private Const PATH_PERIOD_MOVEMENTS_PERCEPTIONS_DEDUCTIONS As String = "MvmntsPrcpcnsDdccns.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_STOCK As String = "MvmntsStck.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_RETIREMENT As String = "MvmntsRtrmnt.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_COMPENSATION As String = "MvmntsCmpnstn.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_OTHERS As String = "MvmntsOtrs.ptw"

    Private Const PATH_PERIOD_MOVEMENTS_OVERTIME As String = "MvmntsTmpExtr.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_ABSENCES As String = "MvmntsInsstncs.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_INABILITIES As String = "MvmntsIncpcdds.ptw"
    ''' <summary>
    ''' Exposed under the name PeriodMovementsVariablePerceptions, so search by that property name
    ''' when tracing its callers.
    ''' </summary>
    Private Const PATH_PERIOD_MOVEMENTS_PERCEPTIONS As String = "MvmntsSDI.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_VACATIONS As String = "MvmntsVccns.ptw"
    ''' <summary>
    ''' Exposed under the name PeriodMovementsNotWorkedTime.
    ''' </summary>
    Private Const PATH_PERIOD_MOVEMENTS_WORKEDTIME As String = "MvmntsTmpNLbrd.ptw"

    Private Const PATH_PERIOD_MOVEMENTS_APPLY_INCIDENCES_WEEK As String = "MvmntsAplcrIncdncsSmnl.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_APPLY_INCIDENCES_FORTNIGHT As String = "MvmntsAplcrIncdncsQncnl.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_APPLY_INCIDENCES_MONTH As String = "MvmntsAplcrIncdncsMnsl.ptw"

    Private Const PATH_PERIOD_MOVEMENTS_IMPORT_INCIDENCES_WEEK As String = "MvmntsImprtcnIncdncsSmnl.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_IMPORT_INCIDENCES_FORTNIGHT As String = "MvmntsImprtcnIncdncsQncnl.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_IMPORT_INCIDENCES_MONTH As String = "MvmntsImprtcnIncdncsMnsl.ptw"

    Private Const PATH_PERIOD_MOVEMENTS_DELETE_INCIDENCES_WEEK As String = "MvmntsElmnrIncdncsSmnl.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_DELETE_INCIDENCES_FORTNIGHT As String = "MvmntsElmnrIncdncsQncnl.ptw"
    Private Const PATH_PERIOD_MOVEMENTS_DELETE_INCIDENCES_MONTH As String = "MvmntsElmnrIncdncsMnsl.ptw"

    Private Const PATH_COMPANY As String = "Emprs.ptw"
    Private Const PATH_COMPANY_EDIT As String = "EmprsEdcn.ptw"
    Private Const PATH_COMPANY_OUTSOURCING As String = "Otsrcng.ptw"
    Private Const PATH_COMPANY_OUTSOURCING_EDIT As String = "OtsrcngEdcn.ptw"

    Private Const PATH_PAYROLL_RECEIPTS_WEEK As String = "NmnSmnl.ptw"
    Private Const PATH_PAYROLL_RECEIPTS_FORTNIGHT As String = "NmnQncnl.ptw"
    Private Const PATH_PAYROLL_RECEIPTS_MONTH As String = "NmnMnsl.ptw"

    Private Const PATH_PAYROLL_PRINT_RECEIPTS_WEEK As String = "NmnSmnlMltpl.ptw"
    Private Const PATH_PAYROLL_PRINT_RECEIPTS_FORTNIGHT As String = "NmnQncnlMltpl.ptw"
    Private Const PATH_PAYROLL_PRINT_RECEIPTS_MONTH As String = "NmnMnslMltpl.ptw"

    Private Const PATH_PAYROLL_GENERATE_XML_WEEK As String = "NmnSmnlXMLMltpl.ptw"
    Private Const PATH_PAYROLL_GENERATE_XML_FORTNIGHT As String = "NmnQncnlXMLMltpl.ptw"
    Private Const PATH_PAYROLL_GENERATE_XML_MONTH As String = "NmnMnslXMLMltpl.ptw"

    Private Const PATH_IMPORT_EMPLOYEES_SELECT_FILE As String = "ImprtcnEmplds.ptw"
    Private Const PATH_IMPORT_EMPLOYEES As String = "ImprtcnEmpldsOprcns.ptw"
    Private Const PATH_IMPORT_PERCEPTIONS_DEDUCTIONS_SELECT_FILE As String = "ImprtcnPyD.ptw"
    Private Const PATH_IMPORT_PERIOD_MOVEMENTS_SELECT_FILE As String = "ImprtcnIncdncs.ptw"
    Private Const PATH_IMPORT_PERIOD_MOVEMENTS As String = "ImprtcnIncdncsOprcns.ptw"

    Private Const PATH_REPORTS_BY_PERIOD_WEEK As String = "RprtSmnl.ptw"
    Private Const PATH_REPORTS_BY_PERIOD_FORTNIGHT As String = "RprtQncnl.ptw"
    Private Const PATH_REPORTS_BY_PERIOD_MONTH As String = "RprtMnsl.ptw"

    Private Const PATH_REPORTS_BY_YEAR_WEEK As String = "RprtAnlSmnl.ptw"
    Private Const PATH_REPORTS_BY_YEAR_FORTNIGHT As String = "RprtAnlQncnl.ptw"
    Private Const PATH_REPORTS_BY_YEAR_MONTH As String = "RprtAnlMnsl.ptw"

    ''' <summary>
    ''' Holds the same file name as PATH_ANNUAL_SETTINGS_NEW, so Settings and AnnualSettingsNew
    ''' resolve to the same address; changing one constant alone would make them differ.
    ''' </summary>
    Private Const PATH_SETTINGS As String = "CnfgrcnAnlNv.ptw"

    Private Const PATH_TABLE_ISR_NEW_WEEK As String = "TblsISRSmnlAgrgr.ptw"
    Private Const PATH_TABLE_ISR_EDIT_WEEK As String = "TblsISRSmnlEdtr.ptw"
    Private Const PATH_TABLE_ISR_NEW_FORTNIGHT As String = "TblsISRQncnlAgrgr.ptw"
    Private Const PATH_TABLE_ISR_EDIT_FORTNIGHT As String = "TblsISRQncnlEdtr.ptw"
    ''' <summary>
    ''' Has a different extension from its neighbours but is combined with WebSitePath the same way,
    ''' so the extension goes into the address exactly as written here.
    ''' </summary>
    Private Const PATH_TABLE_ISR_DELETE_FORTNIGHT As String = "TableISRFortnightDelete.htm"
    Private Const PATH_TABLE_ISR_NEW_MONTH As String = "TblsISRMnslAgrgr.ptw"
    Private Const PATH_TABLE_ISR_EDIT_MONTH As String = "TblsISRMnslEdtr.ptw"

    Private Const PATH_TABLE_SUBSIDY_NEW_WEEK As String = "TblsSbsdSmnlAgrgr.ptw"
    Private Const PATH_TABLE_SUBSIDY_EDIT_WEEK As String = "TblsSbsdSmnlEdtr.ptw"
    ''' <summary>
    ''' This and the other two subsidy delete names differ in form and extension from the rest of
    ''' the list; they are still joined to WebSitePath unchanged.
    ''' </summary>
    Private Const PATH_TABLE_SUBSIDY_DELETE_WEEK As String = "index_tablas_subsidio_semanal_elimina.php"
    Private Const PATH_TABLE_SUBSIDY_NEW_FORTNIGHT As String = "TblsSbsdQncnlAgrgr.ptw"
    Private Const PATH_TABLE_SUBSIDY_EDIT_FORTNIGHT As String = "TblsSbsdQncnlEdtr.ptw"
    Private Const PATH_TABLE_SUBSIDY_DELETE_FORTNIGHT As String = "index_tablas_subsidio_quincenal_elimina.php"
    Private Const PATH_TABLE_SUBSIDY_NEW_MONTH As String = "TblsSbsdMnslAgrgr.ptw"
    Private Const PATH_TABLE_SUBSIDY_EDIT_MONTH As String = "TblsSbsdMnslEdtr.ptw"
    Private Const PATH_TABLE_SUBSIDY_DELETE_MONTH As String = "index_tablas_subsidio_mensual_elimina.php"

    Private Const PATH_TABLE_VACATIONS_NEW As String = "TblsVccnsNv.ptw"
    Private Const PATH_TABLE_VACATIONS_EDIT As String = "TblsVccnsEdtr.ptw"

    Private Const PATH_TABLE_IMSS As String = "TblsImss.ptw"

    Private Const PATH_GRATIFICATION As String = "Agnld.ptw"
    Private Const PATH_SETTLEMENT As String = "Fnqt.ptw"
    Private Const PATH_ANNUAL_SETTINGS_NEW As String = "CnfgrcnAnlNv.ptw"
    Private Const PATH_ANNUAL_SETTINGS_EDIT As String = "CnfgrcnAnlEdcn.ptw"

    Private Const PATH_INVERSE_CALCULUS As String = "Invrs.ptw"
    Private Const PATH_INVERSE_CALCULUS_FORTNIGHT As String = "InvrsQncnl.ptw"
    Private Const PATH_INVERSE_CALCULUS_WEEK As String = "InvrsSmnl.ptw"

    Private Const PATH_BACKUP_XML As String = "BackupXML.ptw"
    Private Const PATH_PROFITS_DISTRIBUTION As String = "Ptu.ptw"
    Private Const PATH_NO_ASSIGNED_SALARY As String = "NAssgndSlry.ptw"

#End Region

#Region "Files"

    Public Shared ReadOnly Property ImportEmployees() As String
        Get
            Return Path.Combine(WebSitePath, PATH_IMPORT_EMPLOYEES)
        End Get
    End Property

    Public Shared ReadOnly Property ImportPeriodMovements() As String
        Get
            Return Path.Combine(WebSitePath, PATH_IMPORT_PERIOD_MOVEMENTS)
        End Get
    End Property

    Public Shared ReadOnly Property NoAssignedSalary() As String
        Get
            Return Path.Combine(WebSitePath, PATH_NO_ASSIGNED_SALARY)
        End Get
    End Property

    Public Shared ReadOnly Property ProfitsDistribution() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PROFITS_DISTRIBUTION)
        End Get
    End Property

    ''' <summary>
    ''' Three inverse-calculation addresses: a general one plus separate fortnight and week pages,
    ''' each with its own constant.
    ''' </summary>
    Public Shared ReadOnly Property InverseCalculus() As String
        Get
            Return Path.Combine(WebSitePath, PATH_INVERSE_CALCULUS)
        End Get
    End Property

    Public Shared ReadOnly Property InverseCalculusFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_INVERSE_CALCULUS_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property InverseCalculusWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_INVERSE_CALCULUS_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property BackupXML() As String
        Get
            Return Path.Combine(WebSitePath, PATH_BACKUP_XML)
        End Get
    End Property

    Public Shared ReadOnly Property EmployeesNotFound() As String
        Get
            Return Path.Combine(WebSitePath, PATH_EMPLOYEES_NOT_FOUND)
        End Get
    End Property

    ''' <summary>
    ''' Returns the same address as Settings, because both constants hold the same file name.
    ''' </summary>
    Public Shared ReadOnly Property AnnualSettingsNew() As String
        Get
            Return Path.Combine(WebSitePath, PATH_ANNUAL_SETTINGS_NEW)
        End Get
    End Property

    Public Shared ReadOnly Property AnnualSettingsEdit() As String
        Get
            Return Path.Combine(WebSitePath, PATH_ANNUAL_SETTINGS_EDIT)
        End Get
    End Property

    Public Shared ReadOnly Property Settlement() As String
        Get
            Return Path.Combine(WebSitePath, PATH_SETTLEMENT)
        End Get
    End Property

    Public Shared ReadOnly Property Gratification() As String
        Get
            Return Path.Combine(WebSitePath, PATH_GRATIFICATION)
        End Get
    End Property

    Public Shared ReadOnly Property TableIMSS() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_IMSS)
        End Get
    End Property

    Public Shared ReadOnly Property TableVacationsNew() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_VACATIONS_NEW)
        End Get
    End Property

    Public Shared ReadOnly Property TableVacationsEdit() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_VACATIONS_EDIT)
        End Get
    End Property

    ''' <summary>
    ''' Subsidy table pages come in new, edit and delete forms for each of month, fortnight and
    ''' week. The three delete forms use the differently shaped constants noted in the declarations.
    ''' </summary>
    Public Shared ReadOnly Property TableSubsidyNewMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_NEW_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyEditMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_EDIT_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyDeleteMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_DELETE_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyNewFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_NEW_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyEditFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_EDIT_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyDeleteFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_DELETE_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyNewWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_NEW_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyEditWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_EDIT_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property TableSubsidyDeleteWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_SUBSIDY_DELETE_WEEK)
        End Get
    End Property

    ''' <summary>
    ''' ISR table pages: new and edit for month, fortnight and week, plus a delete page that exists
    ''' here for fortnight only.
    ''' </summary>
    Public Shared ReadOnly Property TableISRNewMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_NEW_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property TableISREditMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_EDIT_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property TableISRNewFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_NEW_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property TableISREditFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_EDIT_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property TableISRDeleteFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_DELETE_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property TableISRNewWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_NEW_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property TableISREditWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_TABLE_ISR_EDIT_WEEK)
        End Get
    End Property

    ''' <summary>
    ''' Resolves to the same address as AnnualSettingsNew; see the note on PATH_SETTINGS.
    ''' </summary>
    Public Shared ReadOnly Property Settings() As String
        Get
            Return Path.Combine(WebSitePath, PATH_SETTINGS)
        End Get
    End Property

    ''' <summary>
    ''' Report pages are split by scope (a single period or a whole year) and by pay frequency, with
    ''' one property for each combination.
    ''' </summary>
    Public Shared ReadOnly Property ReportsByPeriodWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_REPORTS_BY_PERIOD_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property ReportsByPeriodFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_REPORTS_BY_PERIOD_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property ReportsByPeriodMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_REPORTS_BY_PERIOD_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property ReportsByYearWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_REPORTS_BY_YEAR_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property ReportsByYearFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_REPORTS_BY_YEAR_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property ReportsByYearMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_REPORTS_BY_YEAR_MONTH)
        End Get
    End Property

    ''' <summary>
    ''' Import pages: a file-selection page for employees, for perceptions and deductions, and for
    ''' period movements, plus operation pages for employees and period movements.
    ''' </summary>
    Public Shared ReadOnly Property ImportEmployeesSelectFile() As String
        Get
            Return Path.Combine(WebSitePath, PATH_IMPORT_EMPLOYEES_SELECT_FILE)
        End Get
    End Property

    Public Shared ReadOnly Property ImportPerceptionsDeductionsSelectFile() As String
        Get
            Return Path.Combine(WebSitePath, PATH_IMPORT_PERCEPTIONS_DEDUCTIONS_SELECT_FILE)
        End Get
    End Property

    Public Shared ReadOnly Property ImportPeriodMovementsSelectFile() As String
        Get
            Return Path.Combine(WebSitePath, PATH_IMPORT_PERIOD_MOVEMENTS_SELECT_FILE)
        End Get
    End Property

    ''' <summary>
    ''' Payroll pages come in three kinds (receipts, receipt printing and XML generation), each with
    ''' a week, fortnight and month variant.
    ''' </summary>
    Public Shared ReadOnly Property PayrollReceiptsWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_RECEIPTS_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollReceiptsFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_RECEIPTS_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollReceiptsMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_RECEIPTS_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollPrintReceiptsWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_PRINT_RECEIPTS_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollPrintReceiptsFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_PRINT_RECEIPTS_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollPrintReceiptsMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_PRINT_RECEIPTS_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollGenerateXMLWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_GENERATE_XML_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollGenerateXMLFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_GENERATE_XML_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PayrollGenerateXMLMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PAYROLL_GENERATE_XML_MONTH)
        End Get
    End Property

    ''' <summary>
    ''' Company and outsourcing pages, each with a separate edit page.
    ''' </summary>
    Public Shared ReadOnly Property Company() As String
        Get
            Return Path.Combine(WebSitePath, PATH_COMPANY)
        End Get
    End Property

    Public Shared ReadOnly Property CompanyEdit() As String
        Get
            Return Path.Combine(WebSitePath, PATH_COMPANY_EDIT)
        End Get
    End Property

    Public Shared ReadOnly Property CompanyOutsourcing() As String
        Get
            Return Path.Combine(WebSitePath, PATH_COMPANY_OUTSOURCING)
        End Get
    End Property

    Public Shared ReadOnly Property CompanyOutsourcingEdit() As String
        Get
            Return Path.Combine(WebSitePath, PATH_COMPANY_OUTSOURCING_EDIT)
        End Get
    End Property

    ''' <summary>
    ''' Period movement pages: the main movements page followed by one page per kind of movement.
    ''' </summary>
    Public Shared ReadOnly Property PeriodMovements() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsPerceptionsDeductions() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_PERCEPTIONS_DEDUCTIONS)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsStock() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_STOCK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsRetirement() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_RETIREMENT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsCompensation() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_COMPENSATION)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsOthers() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_OTHERS)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsOvertime() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_OVERTIME)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsAbsences() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_ABSENCES)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsInabilities() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_INABILITIES)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsVariablePerceptions() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_PERCEPTIONS)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsVacations() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_VACATIONS)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsNotWorkedTime() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_WORKEDTIME)
        End Get
    End Property

    ''' <summary>
    ''' Incidence pages for applying, importing and deleting, each with a week, fortnight and month
    ''' variant.
    ''' </summary>
    Public Shared ReadOnly Property PeriodMovementsApplyIncidencesWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_APPLY_INCIDENCES_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsApplyIncidencesFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_APPLY_INCIDENCES_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsApplyIncidencesMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_APPLY_INCIDENCES_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsImportIncidencesWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_IMPORT_INCIDENCES_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsImportIncidencesFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_IMPORT_INCIDENCES_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsImportIncidencesMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_IMPORT_INCIDENCES_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsDeleteIncidencesWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_DELETE_INCIDENCES_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsDeleteIncidencesFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_DELETE_INCIDENCES_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodMovementsDeleteIncidencesMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_MOVEMENTS_DELETE_INCIDENCES_MONTH)
        End Get
    End Property

    ''' <summary>
    ''' Period pages for selecting, creating and editing, one per frequency, followed by a not-found
    ''' page.
    ''' </summary>
    Public Shared ReadOnly Property PeriodSelectWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_SELECT_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodSelectFornight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_SELECT_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodSelectMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_SELECT_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodCreateWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_CREATE_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodCreateFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_CREATE_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodCreateMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_CREATE_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodEditWeek() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_EDIT_WEEK)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodEditFortnight() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_EDIT_FORTNIGHT)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodEditMonth() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIOD_EDIT_MONTH)
        End Get
    End Property

    Public Shared ReadOnly Property PeriodsNotFound() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERIODS_NOT_FOUND)
        End Get
    End Property

    ''' <summary>
    ''' Perception and deduction pages for creating a new entry and editing an existing one.
    ''' </summary>
    Public Shared ReadOnly Property NewPerceptionDeduction() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERCEPTION_DEDUCTION_NEW)
        End Get
    End Property

    Public Shared ReadOnly Property EditPerceptionDeduction() As String
        Get
            Return Path.Combine(WebSitePath, PATH_PERCEPTION_DEDUCTION_EDIT)
        End Get
    End Property

    ''' <summary>
    ''' Employee pages for new, edit, delete, group edit and, earlier in this region, not found.
    ''' </summary>
    Public Shared ReadOnly Property NewEmployee() As String
        Get
            Return Path.Combine(WebSitePath, PATH_EMPLOYEE_NEW)
        End Get
    End Property

    Public Shared ReadOnly Property EditEmployee() As String
        Get
            Return Path.Combine(WebSitePath, PATH_EMPLOYEE_EDIT)
        End Get
    End Property

    Public Shared ReadOnly Property DeleteEmployee() As String
        Get
            Return Path.Combine(WebSitePath, PATH_EMPLOYEE_DELETE)
        End Get
    End Property

    Public Shared ReadOnly Property EditGroupEmployee() As String
        Get
            Return Path.Combine(WebSitePath, PATH_EMPLOYEE_EDIT_GROUP)
        End Get
    End Property

#End Region

#Region "Directories"

    ''' <summary>
    ''' Base address shared by every page property. It reads the Port setting on each call and adds
    ''' no trailing separator; Path.Combine in the callers supplies the one before the file name.
    ''' </summary>
    Public Shared ReadOnly Property WebSitePath() As String
        Get
            Dim CustomPort As String = ModCommon.ReadPrivateProfileString("Port")
            ' PRIVATE_PROFILES_STRING_NOT_FOUND is the value compared against to mean the setting
            ' is absent. Every settings read in this class checks for it.
            If CustomPort = PRIVATE_PROFILES_STRING_NOT_FOUND Then
                CustomPort = String.Empty
            Else
                ' A port that is present gets a colon prefix, so "8080" becomes ":8080". An absent
                ' one adds nothing, which leaves the scheme's default port in effect.
                CustomPort = ":" & CustomPort
            End If

            ' Relies on InitializeServerName having stored _ServerName. The "/Program" segment is
            ' fixed and not configurable.
            Return "http://" & _ServerName & CustomPort & "/Program"

        End Get
    End Property

    ''' <summary>
    ''' Returns the DataPath setting when it is present. Otherwise it returns the Data folder beside
    ''' the executable if that folder exists, or else an empty string, which callers must read as no
    ''' data folder.
    ''' </summary>
    Public Shared ReadOnly Property Data() As String
        Get
            Dim CustomPath = ModCommon.ReadPrivateProfileString("DataPath")
            If CustomPath = PRIVATE_PROFILES_STRING_NOT_FOUND Then
                Dim d = My.Computer.FileSystem.DirectoryExists(Path.Combine(My.Application.Info.DirectoryPath, "Data"))
                If d Then
                    Return Path.Combine(My.Application.Info.DirectoryPath, "Data")
                Else
                    Return String.Empty
                End If

            Else
                ' A configured path is returned as written, without checking that it exists or
                ' normalizing it.
                Return CustomPath
            End If

        End Get
    End Property


    ''' <summary>
    ''' Backup, ProgramImages and Program are always located under the executable's directory, with
    ''' no setting and no existence check.
    ''' </summary>
    Public Shared ReadOnly Property Backup() As String
        Get
            Return Path.Combine(My.Application.Info.DirectoryPath, "Backup")
        End Get
    End Property

    Public Shared ReadOnly Property ProgramImages() As String
        Get
            ' The nested folder is passed as one segment; Path.Combine keeps its inner backslash,
            ' giving "<app dir>\Program\Images".
            Return Path.Combine(My.Application.Info.DirectoryPath, "Program\Images")
        End Get
    End Property

    Public Shared ReadOnly Property Program() As String
        Get
            Return Path.Combine(My.Application.Info.DirectoryPath, "Program")
        End Get
    End Property

    ''' <summary>
    ''' Resolves the same way as Data. It takes the TempPath setting first, otherwise Program\Temp
    ''' beside the executable if present, and otherwise an empty string.
    ''' </summary>
    Public Shared ReadOnly Property Temp() As String
        Get
            Dim CustomPath = ModCommon.ReadPrivateProfileString("TempPath")
            If CustomPath = PRIVATE_PROFILES_STRING_NOT_FOUND Then
                Dim d = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Program\Temp")
                If My.Computer.FileSystem.DirectoryExists(d) Then
                    Return d
                Else
                    Return String.Empty
                End If
            Else
                Return CustomPath
            End If
        End Get
    End Property

#End Region

#Region "Functions"

    Public Shared Function IsFileOnDataPath(ByVal FilePath As String) As Boolean
        ' Compares the directory part of FilePath with Data case-insensitively, using ToLower on
        ' both. The text must otherwise match exactly: a Data value of "C:\App\Data\" does not
        ' match the directory "C:\App\Data" taken from "C:\App\Data\db.mdb". A bare file name has
        ' an empty directory and matches only when Data is also empty.
        Return Path.GetDirectoryName(FilePath).ToLower = Data.ToLower
    End Function

    'No hay forma de obtener el nombre del servidor 
    'a partir de la ruta del archivo de datos
    'así que usa la información de disco
    Private Shared Function GetComputerNameFromFilePath(ByVal FilePath As String) As String
        ' A UNC path already names its host, so the WMI query is skipped.
        If FilePath.StartsWith("\\") Then
            Return GetComputerNameFromUNC(FilePath)
        End If

        Try
            ' Reduces the root to the form of Win32_LogicalDisk captions, so "C:\" becomes "C:". A
            ' relative path has an empty root, matches no disk and ends with an empty result.
            Dim d = Path.GetPathRoot(FilePath).Replace("\", String.Empty)

            ' Lists every logical disk through WMI and returns at the first one whose caption
            ' equals the drive, compared without regard to case.
            Const OQS As String = "SELECT * FROM Win32_LogicalDisk"
            Dim OQ As New System.Management.ObjectQuery(OQS)

            Using OS As New System.Management.ManagementObjectSearcher(OQ)
                For Each o As Management.ManagementObject In OS.Get
                    If d.ToLower = o("Caption").ToString.ToLower Then
                        ' DriveType 4 maps the drive back to its UNC provider and takes the host
                        ' from it, and 3 uses this machine's name in upper case. Any other type
                        ' matches no case, so the loop goes on and the function ends with an empty
                        ' string.
                        Select Case CInt(o("DriveType"))
                            Case 4 '*** Network Drive
                                Return GetComputerNameFromUNC(o("ProviderName").ToString)
                            Case 3 '*** Local Disk
                                Return My.Computer.Name.ToUpper
                        End Select
                    End If
                Next
            End Using


        Catch ex As Exception

        End Try
        ' Reached when no disk matched or when any WMI error was swallowed by the empty Catch, so
        ' failure gives an empty string rather than an exception.
        Return String.Empty
    End Function

    ''' <summary>
    ''' Keeps the first segment of a UNC path in upper case. For example, "\\srv01\share\db.mdb"
    ''' loses its double backslash to become "srv01\share\db.mdb", is split at "\" into "srv01" and
    ''' becomes "SRV01".
    ''' </summary>
    Private Shared Function GetComputerNameFromUNC(ByVal UNC As String) As String
        Dim rtrn As String = String.Empty
        Try
            rtrn = UNC.Replace("\\", String.Empty). _
            Split("\"c)(0).ToUpper


        Catch ex As Exception

        End Try
        ' An empty input gives an empty result. A Nothing input throws inside the Try, which is
        ' swallowed, and also returns empty.
        Return rtrn
    End Function

    ''' <summary>
    ''' Must be called before any page address is built. A Server setting, if present, wins;
    ''' otherwise the name is derived from DataBasePath. Returns False when the stored name is
    ''' empty, for example for a relative path, a drive type other than local or network, or a WMI
    ''' failure. The empty value stays in _ServerName in that case, so later addresses would have no
    ''' host.
    ''' </summary>
    Public Shared Function InitializeServerName(ByVal DataBasePath As String) As Boolean
        _ServerName = ModCommon.ReadPrivateProfileString("Server")
        If _ServerName = PRIVATE_PROFILES_STRING_NOT_FOUND Then
            _ServerName = GetComputerNameFromFilePath(DataBasePath)
        End If
        Return _ServerName <> String.Empty
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' Gives read-only access to the value last stored by InitializeServerName; it is Nothing
    ''' before that call.
    ''' </summary>
    Public Shared ReadOnly Property ServerName() As String
        Get
            Return _ServerName
        End Get
    End Property

#End Region


End Class
