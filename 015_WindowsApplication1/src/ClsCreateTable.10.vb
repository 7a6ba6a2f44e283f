' Seeds built-in lookup and master data and runs one-off data conversions, each guarded so that
' running it again does nothing. FillBusinessDetail fills the shared dtBusCode table in memory
' once, and LoadDefaultNotificationSetting builds a fresh reminder table on every call without
' touching the database. FillDepListComAct and Dedution80ConvertToTable write to the database only
' when their target table is still empty. ChangeStateNameOdisha rewrites a state name across many
' tables in one batch. The database methods share the connection, StrSql and the GetTable, RunSql
' and UpdateDataSet helpers reached through the imported Connect, so StrSql is overwritten by each
' of them.
Imports WindowsApplication1.Connect
Imports System.Data.SqlClient
Partial Public Class ClsCreateTable
    ''' <summary>
    ''' Fills the shared dtBusCode once per process: once it holds rows, later calls return at the
    ''' guard. The guard checks rows, not columns, so dtBusCode must also have no columns whenever
    ''' it has no rows, because adding an existing column name again throws DuplicateNameException.
    ''' </summary>
    Public Shared Sub FillBusinessDetail()
        If dtBusCode.Rows.Count > 0 Then Exit Sub

        ' BusinessCode is a string so its leading zero survives: "0101" kept as an Integer would
        ' become 101 and lose the two-digit sector prefix.
        dtBusCode.Columns.Add("ID", GetType(Integer))
        dtBusCode.Columns.Add("Sector", GetType(String))
        dtBusCode.Columns.Add("SubSector", GetType(String))
        dtBusCode.Columns.Add("BusinessCode", GetType(String))

        ' Each code is a two-digit sector number followed by a two-digit running number within
        ' that sector, e.g. Trading is sector 02, so its third entry is "0203". ID instead runs 1
        ' to 75 across all sectors.
        dtBusCode.Rows.Add(1, "Manufacturing Industry", "Agro-based Industries", "0101")
        dtBusCode.Rows.Add(2, "Manufacturing Industry", "Automobile And Auto parts", "0102")
        dtBusCode.Rows.Add(3, "Manufacturing Industry", "Cement", "0103")
        dtBusCode.Rows.Add(4, "Manufacturing Industry", "Diamond Cutting", "0104")
        dtBusCode.Rows.Add(5, "Manufacturing Industry", "Drugs And Pharmaceuticals", "0105")
        dtBusCode.Rows.Add(6, "Manufacturing Industry", "Electronics including Computer Hardware", "0106")
        dtBusCode.Rows.Add(7, "Manufacturing Industry", "Engineering Goods", "0107")
        dtBusCode.Rows.Add(8, "Manufacturing Industry", "Fertilizers, Chemicals, Paints", "0108")
        dtBusCode.Rows.Add(9, "Manufacturing Industry", "Flour & Rice Mills", "0109")
        dtBusCode.Rows.Add(10, "Manufacturing Industry", "Food Processing Units", "0110")
        dtBusCode.Rows.Add(11, "Manufacturing Industry", "Marble & Granite", "0111")
        dtBusCode.Rows.Add(12, "Manufacturing Industry", "Paper", "0112")
        dtBusCode.Rows.Add(13, "Manufacturing Industry", "Petroleum And Petrochemicals", "0113")
        dtBusCode.Rows.Add(14, "Manufacturing Industry", "Power And Energy", "0114")
        dtBusCode.Rows.Add(15, "Manufacturing Industry", "Printing & Publishing", "0115")
        dtBusCode.Rows.Add(16, "Manufacturing Industry", "Rubber", "0116")
        dtBusCode.Rows.Add(17, "Manufacturing Industry", "Steel", "0117")
        dtBusCode.Rows.Add(18, "Manufacturing Industry", "Sugar", "0118")
        dtBusCode.Rows.Add(19, "Manufacturing Industry", "Tea, Coffee", "0119")
        dtBusCode.Rows.Add(20, "Manufacturing Industry", "Textiles, Handloom, Power Looms", "0120")
        dtBusCode.Rows.Add(21, "Manufacturing Industry", "Tobacco", "0121")
        dtBusCode.Rows.Add(22, "Manufacturing Industry", "Tyre", "0122")
        dtBusCode.Rows.Add(23, "Manufacturing Industry", "Vanaspati & Edible Oils", "0123")
        dtBusCode.Rows.Add(24, "Manufacturing Industry", "Others", "0124")

        dtBusCode.Rows.Add(25, "Trading", "Chain Stores", "0201")
        dtBusCode.Rows.Add(26, "Trading", "Retailers", "0202")
        dtBusCode.Rows.Add(27, "Trading", "Wholesalers", "0203")
        dtBusCode.Rows.Add(28, "Trading", "Others", "0204")

        dtBusCode.Rows.Add(29, "Commission Agents", "General Commission Agents", "0301")

        dtBusCode.Rows.Add(30, "Builders", "Builders", "0401")
        ' The trailing space in this SubSector value is part of the stored string, as it is for
        ' "Transporters ", so any exact comparison against it must include the space.
        dtBusCode.Rows.Add(31, "Builders", "Estate Agents ", "0402")
        dtBusCode.Rows.Add(32, "Builders", "Property Developers", "0403")
        dtBusCode.Rows.Add(33, "Builders", "Others", "0404")

        dtBusCode.Rows.Add(34, "Contractors", "Civil Contractors", "0501")
        dtBusCode.Rows.Add(35, "Contractors", "Excise Contractors", "0502")
        dtBusCode.Rows.Add(36, "Contractors", "Forest Contractors", "0503")
        dtBusCode.Rows.Add(37, "Contractors", "Mining Contractors", "0504")
        dtBusCode.Rows.Add(38, "Contractors", "Others", "0505")

        dtBusCode.Rows.Add(39, "Professionals", "Chartered Accountants, Companies Secretaries, etc.", "0601")
        dtBusCode.Rows.Add(40, "Professionals", "Fashion Designers", "0602")
        dtBusCode.Rows.Add(41, "Professionals", "Legal Professionals", "0603")
        dtBusCode.Rows.Add(42, "Professionals", "Medical Professionals", "0604")
        dtBusCode.Rows.Add(43, "Professionals", "Nursing Homes", "0605")
        dtBusCode.Rows.Add(44, "Professionals", "Specialty Hospitals", "0606")
        dtBusCode.Rows.Add(45, "Professionals", "Others", "0607")

        dtBusCode.Rows.Add(46, "Service Sector", "Advertisement Agencies", "0701")
        dtBusCode.Rows.Add(47, "Service Sector", "Beauty Parlours", "0702")
        dtBusCode.Rows.Add(48, "Service Sector", "Consultancy Services", "0703")
        dtBusCode.Rows.Add(49, "Service Sector", "Courier Agencies", "0704")
        dtBusCode.Rows.Add(50, "Service Sector", "Computer Training/Educational And Coaching institutes", "0705")
        dtBusCode.Rows.Add(51, "Service Sector", "Forex Dealers", "0706")
        dtBusCode.Rows.Add(52, "Service Sector", "Hospitality Services", "0707")
        dtBusCode.Rows.Add(53, "Service Sector", "Hotels", "0708")
        dtBusCode.Rows.Add(54, "Service Sector", "I.T. Enabled Services, BPO Service providers", "0709")
        dtBusCode.Rows.Add(55, "Service Sector", "Security Agencies", "0710")
        dtBusCode.Rows.Add(56, "Service Sector", "Software Development Agencies", "0711")
        dtBusCode.Rows.Add(57, "Service Sector", "Transporters ", "0712")
        dtBusCode.Rows.Add(58, "Service Sector", "Travel Agents, Tour operator", "0713")
        dtBusCode.Rows.Add(59, "Service Sector", "Others", "0714")

        dtBusCode.Rows.Add(60, "Financial Service Sector", "Banking Companies", "0801")
        dtBusCode.Rows.Add(61, "Financial Service Sector", "Chit FundS", "0802")
        dtBusCode.Rows.Add(62, "Financial Service Sector", "Financial Institutions", "0803")
        dtBusCode.Rows.Add(63, "Financial Service Sector", "Financial Service Providers", "0804")
        dtBusCode.Rows.Add(64, "Financial Service Sector", "Leasing Companies", "0805")
        dtBusCode.Rows.Add(65, "Financial Service Sector", "Money Lenders", "0806")
        dtBusCode.Rows.Add(66, "Financial Service Sector", "Non-Banking Finance Companies", "0807")
        dtBusCode.Rows.Add(67, "Financial Service Sector", "Share Brokers, Sub-brokers, etc", "0808")
        dtBusCode.Rows.Add(68, "Financial Service Sector", "Others", "0809")

        dtBusCode.Rows.Add(69, "Entertainment Industry", "Cable T.V. Productions", "0901")
        dtBusCode.Rows.Add(70, "Entertainment Industry", "Film Distribution", "0902")
        dtBusCode.Rows.Add(71, "Entertainment Industry", "Film Laboratories", "0903")
        dtBusCode.Rows.Add(72, "Entertainment Industry", "Motion Picture Producers", "0904")
        dtBusCode.Rows.Add(73, "Entertainment Industry", "Television Channels", "0905")
        dtBusCode.Rows.Add(74, "Entertainment Industry", "Others", "0906")

        ' Sector 10 has a single entry whose sub-sector repeats the sector name, giving code
        ' "1001".
        dtBusCode.Rows.Add(75, "Other Sector", "Other Sector", "1001")
    End Sub
    ''' <summary>
    ''' Builds a new, unshared table on each call, so callers may edit the result freely. DueDate
    ''' holds only the day as text and DueMonth a month phrase. Every row starts with
    ''' DaysBeforeNotify 3 and an empty MSGStatus.
    ''' </summary>
    Public Function LoadDefaultNotificationSetting() As DataTable

        Dim dtbl As DataTable
        dtbl = New DataTable
        dtbl.Columns.Add("RowId", GetType(Integer))
        dtbl.Columns.Add("ReturnType", GetType(String))
        dtbl.Columns.Add("Particulars", GetType(String))
        dtbl.Columns.Add("DueDate", GetType(String))
        dtbl.Columns.Add("DueMonth", GetType(String))
        dtbl.Columns.Add("MsgDisplay", GetType(String))
        dtbl.Columns.Add("DaysBeforeNotify", GetType(Integer))
        dtbl.Columns.Add("MSGStatus", GetType(String))

        dtbl.Rows.Add(1, "IT Return", "Regular Return", "31", "of July", "Due Date of Filing Non Audited Return Is", 3, "")
        dtbl.Rows.Add(2, "IT Return", "Audited Return", "30", "of September", "Due Date of Filing Audited Return Is", 3, "")
        dtbl.Rows.Add(3, "TDS/TCS", "Quarter 1", "15", "of July", "Due Date of Filing TDS/TCS Return for Quarter 1 Is", 3, "")
        dtbl.Rows.Add(4, "TDS/TCS", "Quarter 2", "20", "of November", "Due Date of Filing TDS/TCS Return for Quarter 2 Is", 3, "")
        dtbl.Rows.Add(5, "TDS/TCS", "Quarter 3", "15", "of January", "Due Date of Filing TDS/TCS Return for Quarter 3 Is", 3, "")
        dtbl.Rows.Add(6, "TDS/TCS", "Quarter 4", "15", "of June", "Due Date of Filing TDS/TCS Return for Quarter 4 Is", 3, "")
        ' The only recurring row: it has no Particulars, its month is "of Next Month" rather than
        ' a named month, and its message text ends with "in the month of", so it is not a complete
        ' sentence.
        dtbl.Rows.Add(7, "TDS Challan Payment", "", "7", "of Next Month", "Due date for TDS Challan Payment of TDS deducted in the month of", 3, "")
        dtbl.Rows.Add(8, "Advance Tax", "Installment Payment", "15", "of June", "Due Date of Advance Tax Payment (Applicable to companies only) Is", 3, "")
        dtbl.Rows.Add(9, "Advance Tax", "Installment Payment", "15", "of September", "Due Date of Advance Tax Payment Is", 3, "")
        dtbl.Rows.Add(10, "Advance Tax", "Installment Payment", "15", "of December", "Due Date of Advance Tax Payment Is", 3, "")
        dtbl.Rows.Add(11, "Advance Tax", "Installment Payment", "15", "of March", "Due Date of Advance Tax Payment Is", 3, "")
        ' AcceptChanges moves every row from Added to Unchanged, so a caller that later calls
        ' GetChanges sees only its own edits, not these defaults.
        dtbl.AcceptChanges()
        Return dtbl

    End Function

    ''' <summary>
    ''' Seeds FinAssetComAct only when the table is empty. The same select does two jobs: its row
    ''' count is the emptiness check, and its result gives dt the four columns in the order RowId,
    ''' AssetName, Assetcategory, UseFullLife, which the positional Rows.Add calls below fill.
    ''' </summary>
    Public Shared Sub FillDepListComAct()
        Dim dt As DataTable = Connect.GetTable("select RowId, AssetName,Assetcategory,UseFullLife from FinAssetComAct")
        ' Any existing row means the table is already seeded, so nothing is merged or replaced.
        If dt.Rows.Count > 0 Then
            dt.Dispose()
            Exit Sub
        End If
        ' Every row passes 1 for RowId. If RowId is an identity column, the default SqlBulkCopy
        ' options let the server assign its own values; otherwise every inserted row stores 1.
        dt.Rows.Add(1, "Buildings (other than factory building) RCC Frame Structure", "Buildings", 60)
        dt.Rows.Add(1, "Buildings (other than factory building) Other than RCC Frame Structure", "Buildings", 30)
        dt.Rows.Add(1, "Buildings-Factory Building", "Buildings", 30)
        dt.Rows.Add(1, "Buildings-Fences, Wells, Tube Wells", "Buildings", 5)
        dt.Rows.Add(1, "Buildings-Others (including temporary structures etc.)", "Buildings", 3)
        dt.Rows.Add(1, "Bridges, Culverts, Bunders, etc. ", "Bridges, Culverts, Bunders etc.", 30)
        dt.Rows.Add(1, "Roads-Carpeted Roads-RCC", "Roads", 10)
        dt.Rows.Add(1, "Roads-Carpeted Roads-Other than RCC", "Roads", 5)
        dt.Rows.Add(1, "Roads-Non-Carpeted Roads", "Roads", 3)
        dt.Rows.Add(1, "P&M-General Plant & Machinery", "Plant And Machinery", 15)
        dt.Rows.Add(1, "P&M-Continuous Process Plant", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Cinematograph Films", "Plant And Machinery", 13)
        dt.Rows.Add(1, "P&M-Projecting Equipments-for Film Exhibition", "Plant And Machinery", 13)
        dt.Rows.Add(1, "P&M-Recuperative, regenerative Glass Melting Furnaces", "Plant And Machinery", 13)
        dt.Rows.Add(1, "P&M-Glass Manufacturing Moulds", "Plant And Machinery", 8)
        dt.Rows.Add(1, "P&M-Float Glass Melting Furnaces", "Plant And Machinery", 10)
        dt.Rows.Add(1, "P&M-Mine & Quarries", "Plant And Machinery", 8)
        dt.Rows.Add(1, "P&M-Telecommunication Towers", "Plant And Machinery", 18)
        dt.Rows.Add(1, "P&M-Telecom Network Equipments", "Plant And Machinery", 13)
        dt.Rows.Add(1, "P&M-Telecom-Ducts, Cables & Optical Fibre", "Plant And Machinery", 18)
        dt.Rows.Add(1, "P&M-Satellites", "Plant And Machinery", 18)
        dt.Rows.Add(1, "P&M-Oil And Gas Refineries", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Oil And Gas Assets Processing Plants & Facilities", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Oil And Gas Petrochemical Plant", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Oil And Gas Storage Tanks And Related Equipments", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Oil And Gas Pipelines", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Oil And Gas Drilling Rig", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Oil And Gas Field Operation above Ground", "Plant And Machinery", 8)
        dt.Rows.Add(1, "P&M-Oil And Gas Loggers", "Plant And Machinery", 8)
        dt.Rows.Add(1, "P&M-Power-Thermal/Gas/Combined Cycle Plant", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Power-Hydro Plant", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Power-Nuclear Plant", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Power-Transmission Lines, Cables, other Network Assets", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Power-Wind Power Plant", "Plant And Machinery", 22)
        dt.Rows.Add(1, "P&M-Power-Electric Distribution Plant", "Plant And Machinery", 35)
        dt.Rows.Add(1, "P&M-Power-Gas Storage, Distribution Plant", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Power-Water Distribution Plant including Pipelines", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Steel-Sinter Plant", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Steel-Blast Furnace", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Steel-Coke Ovens", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Steel-Rolling Mills in Steel Plant", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Steel-Basic Oxygen Furnace Converter", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Pot Line", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Bauxite Crushing, Grinding Section", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Digester Section", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Turbine", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Equipments And Calcination", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Copper Smelter", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Roll Grinder", "Plant And Machinery", 40)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Soaking Pit", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Annealing Furnace", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Rolling Mills", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Equipment for Scalping, Slitting etc.", "Plant And Machinery", 30)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Surface Miner, Ripper Dozer etc used in Mines", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Non-Ferros-Metal-Copper Refining Plant", "Plant And Machinery", 25)
        dt.Rows.Add(1, "P&M-Medical-Surgical-Machinery", "Plant And Machinery", 13)
        dt.Rows.Add(1, "P&M-Medical-Surgical-Other Equipments", "Plant And Machinery", 15)
        dt.Rows.Add(1, "P&M-Pharma-Chemicals-Reactors", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Pharma-Chemicals-Distillation Columns", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Pharma-Chemicals-Drying Equipments/Centriguges And Decanters", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Pharma-Chemicals-Vessel/Storage Tanks", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Civil Construction-Concreting, Crushing, Piling And Road Making Equipments", "Plant And Machinery", 12)
        dt.Rows.Add(1, "P&M-Civil Construction-Heavy Lifting Cranes more than  100 Tons", "Plant And Machinery", 20)
        dt.Rows.Add(1, "P&M-Civil Construction-Heavy Lifting Cranes less than 100 Tons", "Plant And Machinery", 15)
        dt.Rows.Add(1, "P&M-Civil Construction-Transmission Lines, Tunneling Eqipments", "Plant And Machinery", 10)
        dt.Rows.Add(1, "P&M-Civil Construction-Earth Moving Equipments", "Plant And Machinery", 9)
        dt.Rows.Add(1, "P&M-Civil Construction-Others", "Plant And Machinery", 12)
        dt.Rows.Add(1, "P&M-Civil Salt Works", "Plant And Machinery", 15)
        dt.Rows.Add(1, "Furniture & Fixture-General", "Furniture And Fixture", 10)
        dt.Rows.Add(1, "Furniture & Fixture-Hotels, Schools, Cinema, Functions etc.", "Furniture And Fixture", 8)
        dt.Rows.Add(1, "MV-Motor Cycles, Scooters, Mopeds", "Motor Vehicles", 10)
        dt.Rows.Add(1, "MV-Buses, Lorries, Cars And Taxies used in business of hire", "Motor Vehicles", 6)
        dt.Rows.Add(1, "MV-Buses, Lorries, Cars And Taxies other than used in business of hire", "Motor Vehicles", 8)
        dt.Rows.Add(1, "MV-Tractors, Harvesting Combines, Heavy Vehicles", "Motor Vehicles", 8)
        dt.Rows.Add(1, "MV-Electric, Battery Or Fuel Cell Powered Vehicles", "Motor Vehicles", 8)
        dt.Rows.Add(1, "Ships-Ocean Going-Bulk Carriers And Liner Vessels", "Ships", 25)
        dt.Rows.Add(1, "Ships-Ocean Going-Crude tankers, product Carriers & Easy Chemical Carriers", "Ships", 20)
        dt.Rows.Add(1, "Ships-Ocean Going-Chemical And Acid Carriers-Stainless Steel tanks", "Ships", 25)
        dt.Rows.Add(1, "Ships-Ocean Going-Chemical And Acid Carriers-other tanks", "Ships", 20)
        dt.Rows.Add(1, "Ships-Ocean Going-Chemical And Acid Carriers-Liquified Gas Carriers", "Ships", 30)
        dt.Rows.Add(1, "Ships-Ocean Going-Large Pessenger Vessels", "Ships", 30)
        dt.Rows.Add(1, "Ships-Ocean Going-Coastal Service", "Ships", 30)
        dt.Rows.Add(1, "Ships-Ocean Going-Offshore Supply & Support", "Ships", 20)
        dt.Rows.Add(1, "Ships-Ocean Going-Catamarans, Other High Spped Ships/Boats", "Ships", 20)
        dt.Rows.Add(1, "Ships-Ocean Going-Drill Ships", "Ships", 25)
        dt.Rows.Add(1, "Ships-Ocean Going-Hovercrafts", "Ships", 15)
        dt.Rows.Add(1, "Ships-Ocean Going-Fishing Vessel with Wooden Hull", "Ships", 10)
        dt.Rows.Add(1, "Ships-Ocean Going-Dredgers", "Ships", 14)
        dt.Rows.Add(1, "Ships-Inland-Waters-Speed Boats", "Ships", 13)
        dt.Rows.Add(1, "Ships-Inland-Waters-Other Vessels", "Ships", 28)
        dt.Rows.Add(1, "Aircraft Or Helicopters", "Aircrafts Or Helicopters", 20)
        dt.Rows.Add(1, "Railway Siding etc.", "Railways Sidings etc.", 15)
        dt.Rows.Add(1, "Ropeway Structures", "Roapway Structure", 15)
        dt.Rows.Add(1, "Office Equipments", "Office Equipments", 5)
        dt.Rows.Add(1, "Computer & Data Processing Units-Servers & Networks", "Computers, Data Processing Units", 6)
        dt.Rows.Add(1, "Computer & Data Processing Units-End User Devices-Desktops, Laptops", "Computers, Data Processing Units", 3)
        dt.Rows.Add(1, "Laboratory Equipments-General", "Laboratory Equipments", 10)
        dt.Rows.Add(1, "Laboratory Equipments-Educational Equipments", "Laboratory Equipments", 5)
        dt.Rows.Add(1, "Electrical Installation & Equipments", "Electrical Installation & Equipments", 10)
        dt.Rows.Add(1, "Hydraulic Works, Pipelines & Sluices", "Hydraulic Works, Pipelines & Sluices", 15)

        ' SqlBulkCopy built on an existing SqlConnection needs that connection open before
        ' WriteToServer. The connection is left open afterwards for later use.
        If BriteRexMain.cnTPIT.State <> ConnectionState.Open Then
            BriteRexMain.cnTPIT.Open()
        End If
        Using bulkCopy As New SqlBulkCopy(BriteRexMain.cnTPIT)
            bulkCopy.DestinationTableName = "FinAssetComAct"
            ' No ColumnMappings are set, so columns map by position. The select's column order
            ' must therefore match the column order of FinAssetComAct. All rows added above are
            ' copied in one call.
            bulkCopy.WriteToServer(dt)
            bulkCopy.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Copies medical-deduction rows for AY 2018-19 from Deduction into Deduction80D, once. If
    ''' Deduction80D already has rows, it returns at the guard. Otherwise the empty result of the
    ''' first select still carries the table's schema, which NewRow uses to build rows with the
    ''' target columns.
    ''' </summary>
    Public Shared Sub Dedution80ConvertToTable()


        StrSql = "select * from Deduction80D"
        Dim dtdeduction80D As DataTable = Connect.GetTable(StrSql)
        If dtdeduction80D.Rows.Count > 0 Then Exit Sub

        ' Rows are read in AssesseeNo order, so they are added to Deduction80D grouped by
        ' assessee.
        StrSql = "select * from Deduction where AY='2018-19' and strDeduction in ('Mediclaim Insurance Premium','Medical Expenditure','Preventive Health CheckUp') order by AssesseeNo"

        Dim dtTemp As DataTable = Connect.GetTable(StrSql)
        Dim drow As DataRow
        ' The counter is Int16, so the source row count must stay within that type's range.
        For cnt As Int16 = 0 To dtTemp.Rows.Count - 1
            drow = dtdeduction80D.NewRow
            drow("AssesseeNo") = dtTemp.Rows(cnt)("AssesseeNo").ToString()
            drow("AY") = dtTemp.Rows(cnt)("AY").ToString()
            ' The deduction name becomes Desc80D and DedOtherInfo becomes PremiumDesc. The two
            ' tables use different column names for the same data.
            drow("Desc80D") = dtTemp.Rows(cnt)("strDeduction").ToString()
            drow("PremiumDesc") = dtTemp.Rows(cnt)("DedOtherInfo").ToString()
            ' Val reads only the leading numeric part of the text: "1500" gives 1500, "" gives 0,
            ' and "1,500" gives 1, because Val stops at the comma.
            drow("PremiumAmt") = Val(dtTemp.Rows(cnt)("DedGrossAmt").ToString())
            dtdeduction80D.Rows.Add(drow)
        Next
        StrSql = "select * from Deduction80D"
        ' The new rows are saved through the same select text used to load the table. Until this
        ' call they exist only in memory.
        Connect.UpdateDataSet(StrSql, dtdeduction80D)

        ' The delete runs only after the save, so the copied rows are in Deduction80D before they
        ' leave Deduction. Only two of the three names are deleted: Mediclaim Insurance Premium
        ' rows stay in Deduction and also now exist in Deduction80D.
        StrSql = "Delete from Deduction where AY='2018-19' and strDeduction in ('Medical Expenditure','Preventive Health CheckUp')"
        Connect.RunSql(StrSql)

    End Sub
    ''' <summary>
    ''' Replaces the state value 'Odisha' with 'Orissa' in 18 columns across the assessee, employer,
    ''' partner, trust and schedule tables. Running it again changes nothing, because no 'Odisha'
    ''' values remain.
    ''' </summary>
    Public Shared Sub ChangeStateNameOdisha()
        ' With On Error Resume Next, an exception raised by RunSql is swallowed and the method
        ' simply returns, so callers get no sign of failure.
        On Error Resume Next
        StrSql = "update AssesseeInfo set PAState='Orissa' where PAState='Odisha'"
        ' The statements are joined with line breaks into one string, so the whole set goes to the
        ' server as a single batch instead of one round trip per table.
        StrSql = StrSql & vbCrLf & "update AssesseeInfo set RAState='Orissa' where RAState='Odisha'"

        StrSql = StrSql & vbCrLf & "update EmployerDetails set EmpState='Orissa' where EmpState='Odisha'"
        StrSql = StrSql & vbCrLf & "update HPStandard set State='Orissa' where State='Odisha'"

        StrSql = StrSql & vbCrLf & "update AOPIncomeAllocation set PartnerState='Orissa' where PartnerState='Odisha'"
        StrSql = StrSql & vbCrLf & "update AOPTrustInvestmentSection13of3 set StateName='Orissa' where StateName='Odisha'"
        StrSql = StrSql & vbCrLf & "update AOPTrustOtherInvestment set StateName='Orissa' where StateName='Odisha'"
        StrSql = StrSql & vbCrLf & "update AOPTrustVoluntaryContribution set State='Orissa' where State='Odisha'"
        StrSql = StrSql & vbCrLf & "update BusinessOrganisation set State='Orissa' where State='Odisha'"

        StrSql = StrSql & vbCrLf & "update BussPartner set PartnerState='Orissa' where PartnerState='Odisha'"
        StrSql = StrSql & vbCrLf & "update Donation set State='Orissa' where State='Odisha'"
        StrSql = StrSql & vbCrLf & "update HoldingStatus set State='Orissa' where State='Odisha'"
        StrSql = StrSql & vbCrLf & "update KeyPersonsDetails set State='Orissa' where State='Odisha'"
        StrSql = StrSql & vbCrLf & "update ScheduleK set StateName='Orissa' where StateName='Odisha'"
        StrSql = StrSql & vbCrLf & "update ShareHolderDetails set State='Orissa' where State='Odisha'"
        StrSql = StrSql & vbCrLf & "update SubsidiaryCompany set State='Orissa' where State='Odisha'"
        StrSql = StrSql & vbCrLf & "update SchALImmovable set StateName='Orissa' where StateName='Odisha'"
        StrSql = StrSql & vbCrLf & "update SchALAOP set StateName='Orissa' where StateName='Odisha'"
        ' RunSql is called unqualified and resolves through the imported Connect module.
        RunSql(StrSql)

    End Sub


    ''' <summary>
    ''' Starts a command and does not wait for it. ExecuteNonQueryAsync returns a task that is never
    ''' awaited, so the method returns once the command is started, and the Catch only sees errors
    ''' raised while opening the connection or starting the command.
    ''' </summary>
    Private Shared Async Sub MSSQLExecuteNonQuery(ByVal strSQL As String)
        Try
            ' Any state other than Open, such as Closed or Broken, causes a new connection object
            ' to be built from strSqlConnection and stored in the shared cnTPIT. Later users of
            ' cnTPIT then get the new object, and the previous one is not closed here.
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT = New SqlClient.SqlConnection(strSqlConnection)
                cnTPIT.Open()
            End If


            Dim SqlCmd As New SqlClient.SqlCommand(strSQL, cnTPIT)
            SqlCmd.ExecuteNonQueryAsync()
            ' Clearing the local variable only drops this reference; it does not cancel the
            ' command that was already started.
            SqlCmd = Nothing
        Catch ex As Exception

        End Try

    End Sub

End Class
