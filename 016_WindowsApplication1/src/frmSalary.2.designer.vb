Partial Class frmSalary
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim CellType180 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType181 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType182 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType183 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType184 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType185 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType186 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType187 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType188 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType189 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType190 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType191 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType192 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType193 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType194 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType195 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType196 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType197 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType198 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType199 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType200 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType201 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType202 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType203 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType204 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType205 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType206 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType207 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType208 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType209 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType210 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType211 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType212 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType213 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType214 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType215 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim CellType216 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        '
        'CellType180
        '
        CellType180.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType180.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType180.ListWidth = 0
        CellType180.MaxDrop = 15
        CellType180.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(8, 0).CellType = CellType180
        '
        'CellType181
        '
        CellType181.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType181.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType181.ListWidth = 0
        CellType181.MaxDrop = 15
        CellType181.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(9, 0).CellType = CellType181
        '
        'CellType182
        '
        CellType182.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType182.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType182.ListWidth = 0
        CellType182.MaxDrop = 15
        CellType182.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(10, 0).CellType = CellType182
        '
        'CellType183
        '
        CellType183.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType183.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType183.ListWidth = 0
        CellType183.MaxDrop = 15
        CellType183.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(11, 0).CellType = CellType183
        '
        'CellType184
        '
        CellType184.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType184.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType184.ListWidth = 0
        CellType184.MaxDrop = 15
        CellType184.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(12, 0).CellType = CellType184
        '
        'CellType185
        '
        CellType185.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType185.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType185.ListWidth = 0
        CellType185.MaxDrop = 15
        CellType185.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(13, 0).CellType = CellType185
        '
        'CellType186
        '
        CellType186.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType186.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType186.ListWidth = 0
        CellType186.MaxDrop = 15
        CellType186.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(14, 0).CellType = CellType186
        '
        'CellType187
        '
        CellType187.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType187.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType187.ListWidth = 0
        CellType187.MaxDrop = 15
        CellType187.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(15, 0).CellType = CellType187
        '
        'CellType188
        '
        CellType188.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType188.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType188.ListWidth = 0
        CellType188.MaxDrop = 15
        CellType188.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(16, 0).CellType = CellType188
        '
        'CellType189
        '
        CellType189.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType189.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType189.ListWidth = 0
        CellType189.MaxDrop = 15
        CellType189.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(17, 0).CellType = CellType189
        '
        'CellType190
        '
        CellType190.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType190.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType190.ListWidth = 0
        CellType190.MaxDrop = 15
        CellType190.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(18, 0).CellType = CellType190
        '
        'CellType191
        '
        CellType191.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType191.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType191.ListWidth = 0
        CellType191.MaxDrop = 15
        CellType191.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(19, 0).CellType = CellType191
        '
        'CellType192
        '
        CellType192.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType192.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType192.ListWidth = 0
        CellType192.MaxDrop = 15
        CellType192.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(20, 0).CellType = CellType192
        '
        'CellType193
        '
        CellType193.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType193.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType193.ListWidth = 0
        CellType193.MaxDrop = 15
        CellType193.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(21, 0).CellType = CellType193
        '
        'CellType194
        '
        CellType194.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType194.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType194.ListWidth = 0
        CellType194.MaxDrop = 15
        CellType194.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(22, 0).CellType = CellType194
        '
        'CellType195
        '
        CellType195.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType195.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType195.ListWidth = 0
        CellType195.MaxDrop = 15
        CellType195.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(23, 0).CellType = CellType195
        '
        'CellType196
        '
        CellType196.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType196.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType196.ListWidth = 0
        CellType196.MaxDrop = 15
        CellType196.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(24, 0).CellType = CellType196
        '
        'CellType197
        '
        CellType197.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType197.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType197.ListWidth = 0
        CellType197.MaxDrop = 15
        CellType197.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(25, 0).CellType = CellType197
        '
        'CellType198
        '
        CellType198.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType198.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType198.ListWidth = 0
        CellType198.MaxDrop = 15
        CellType198.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(26, 0).CellType = CellType198
        '
        'CellType199
        '
        CellType199.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType199.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType199.ListWidth = 0
        CellType199.MaxDrop = 15
        CellType199.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(27, 0).CellType = CellType199
        '
        'CellType200
        '
        CellType200.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType200.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType200.ListWidth = 0
        CellType200.MaxDrop = 15
        CellType200.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(28, 0).CellType = CellType200
        '
        'CellType201
        '
        CellType201.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType201.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType201.ListWidth = 0
        CellType201.MaxDrop = 15
        CellType201.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(29, 0).CellType = CellType201
        '
        'CellType202
        '
        CellType202.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType202.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType202.ListWidth = 0
        CellType202.MaxDrop = 15
        CellType202.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(30, 0).CellType = CellType202
        '
        'CellType203
        '
        CellType203.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType203.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType203.ListWidth = 0
        CellType203.MaxDrop = 15
        CellType203.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(31, 0).CellType = CellType203
        '
        'CellType204
        '
        CellType204.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType204.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType204.ListWidth = 0
        CellType204.MaxDrop = 15
        CellType204.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(32, 0).CellType = CellType204
        '
        'CellType205
        '
        CellType205.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType205.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType205.ListWidth = 0
        CellType205.MaxDrop = 15
        CellType205.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(33, 0).CellType = CellType205
        '
        'CellType206
        '
        CellType206.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType206.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType206.ListWidth = 0
        CellType206.MaxDrop = 15
        CellType206.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(34, 0).CellType = CellType206
        '
        'CellType207
        '
        CellType207.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType207.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType207.ListWidth = 0
        CellType207.MaxDrop = 15
        CellType207.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(35, 0).CellType = CellType207
        '
        'CellType208
        '
        CellType208.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType208.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType208.ListWidth = 0
        CellType208.MaxDrop = 15
        CellType208.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(36, 0).CellType = CellType208
        '
        'CellType209
        '
        CellType209.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType209.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType209.ListWidth = 0
        CellType209.MaxDrop = 15
        CellType209.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(37, 0).CellType = CellType209
        '
        'CellType210
        '
        CellType210.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType210.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType210.ListWidth = 0
        CellType210.MaxDrop = 15
        CellType210.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(38, 0).CellType = CellType210
        '
        'CellType211
        '
        CellType211.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType211.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType211.ListWidth = 0
        CellType211.MaxDrop = 15
        CellType211.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(39, 0).CellType = CellType211
        '
        'CellType212
        '
        CellType212.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType212.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType212.ListWidth = 0
        CellType212.MaxDrop = 15
        CellType212.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(40, 0).CellType = CellType212
        '
        'CellType213
        '
        CellType213.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType213.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType213.ListWidth = 0
        CellType213.MaxDrop = 15
        CellType213.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(41, 0).CellType = CellType213
        '
        'CellType214
        '
        CellType214.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType214.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType214.ListWidth = 0
        CellType214.MaxDrop = 15
        CellType214.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(42, 0).CellType = CellType214
        '
        'CellType215
        '
        CellType215.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType215.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType215.ListWidth = 0
        CellType215.MaxDrop = 15
        CellType215.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(43, 0).CellType = CellType215
        '
        'CellType216
        '
        CellType216.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        CellType216.Items = New String() {"Basic*", "Dearness Allowance", "House Rent Allowance", "Transport Allowance", "Bonus", "Commission", "Conveyance Allowance", "City Compensatory Allowance", "Children Education Allowance", "Children Hostel Expenditure Allowance", "Counter-insurgency Allowance", "Employer's Contribution to Recognised PF", "Employer's Contribution to Pension Scheme", "Employer's Contribution to Statutory PF", "Entertainment Allowance", "Fixed Medical Allowance", "Highly Active Field Area Allowance", "Island Duty Allowance", "Leave Encashment", "Lunch/Tiffin Allowance", "Transport Duty (monthly) Allowance", "Underground Allowance", "Special Compensatory Allowance", "Compensatory Field Area Allowance", "Compensatory Modified Field Area Allowance", "High altitude (uncongenial climate) Allowance", "Arrears", "Dearness Pay", "Special Pay", "Personal Pay", "Stagnation Pay", "Non Practicing Allowance", "Overtime Allowance", "Washing Allowance", "Professional Update Allowance", "DA Arrears", "Honorarium", "Tution Fee", "Allowance to Chairmain or members of UPSC", "Accumulated Balance Participating in Recognized Provident Fund u/s 10(11)", "Payment Received in respect of Employer Contribution and Interest", "Others (Specify)"}
        CellType216.ListWidth = 0
        CellType216.MaxDrop = 15
        CellType216.MaxLength = 500
        Me.sprAllowance_Sheet1.Cells.Get(44, 0).CellType = CellType216
    End Sub

End Class
