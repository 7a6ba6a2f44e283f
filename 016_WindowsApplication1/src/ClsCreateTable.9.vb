' Builds reference data and runs one-off data migrations. The data covers business sector codes,
' default filing reminders and asset useful lives, plus a move of 80D deduction rows and a rename
' of a state value across many tables. FillBusinessDetail, FillDepListComAct and
' Dedution80ConvertToTable each check whether their target already holds rows and return early if
' it does, so calling them again does nothing. The state rename needs no such check, because once
' it has run its WHERE clauses match nothing. Database work goes through Connect.GetTable,
' Connect.UpdateDataSet and Connect.RunSql, with SQL text staged in the shared
' BriteRexMain.StrSql. LoadDefaultNotificationSetting touches no database and only returns a new
' in-memory table.
Imports System.Web
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class ClsCreateTable

    ''' <summary>
    ''' Fills the shared dtBusCode table with 75 sector and sub-sector rows, IDs 1 to 75 in listing
    ''' order. The row-count guard makes every later call return at once, so the four columns are
    ''' added only on the first call and never raise a duplicate-column error.
    ''' </summary>
    Public Shared Sub FillBusinessDetail()
        If dtBusCode.Rows.Count > 0 Then Exit Sub
        ' ID is Int32, but BusinessCode is kept as a String so its leading zero survives: "0101"
        ' stays "0101" and does not become 101.
        dtBusCode.Columns.Add("ID", System.Type.GetType("System.Int32"))
        dtBusCode.Columns.Add("Sector", System.Type.GetType("System.String"))
        dtBusCode.Columns.Add("SubSector", System.Type.GetType("System.String"))
        dtBusCode.Columns.Add("BusinessCode", System.Type.GetType("System.String"))

        ' BusinessCode is four digits, the first two numbering the sector and the last two the
        ' entry within it. For example "0712" is the twelfth Service Sector (07) entry,
        ' Transporters, and "1001" is the one Other Sector entry.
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

        ' Every sector with more than one entry ends with an "Others" sub-sector. Commission
        ' Agents and Other Sector have a single row each.
        dtBusCode.Rows.Add(25, "Trading", "Chain Stores", "0201")
        dtBusCode.Rows.Add(26, "Trading", "Retailers", "0202")
        dtBusCode.Rows.Add(27, "Trading", "Wholesalers", "0203")
        dtBusCode.Rows.Add(28, "Trading", "Others", "0204")

        dtBusCode.Rows.Add(29, "Commission Agents", "General Commission Agents", "0301")

        dtBusCode.Rows.Add(30, "Builders", "Builders", "0401")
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

        dtBusCode.Rows.Add(75, "Other Sector", "Other Sector", "1001")
    End Sub

    ''' <summary>
    ''' Returns a new table on each call, with nothing shared between calls, so a caller can edit
    ''' the result freely. Each due date is split into a day string and a month phrase, for example
    ''' "20" and "of November" for TDS/TCS Quarter 2. MsgDisplay holds the lead-in text,
    ''' DaysBeforeNotify is 3 in every row and MSGStatus starts empty.
    ''' </summary>
    Public Function LoadDefaultNotificationSetting() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add("RowId", System.Type.GetType("System.Int32"))
        dt.Columns.Add("ReturnType", System.Type.GetType("System.String"))
        dt.Columns.Add("Particulars", System.Type.GetType("System.String"))
        ' DueDate is text, not a date or number, so callers get strings like "31" and must convert
        ' them themselves if they need arithmetic.
        dt.Columns.Add("DueDate", System.Type.GetType("System.String"))
        dt.Columns.Add("DueMonth", System.Type.GetType("System.String"))
        dt.Columns.Add("MsgDisplay", System.Type.GetType("System.String"))
        dt.Columns.Add("DaysBeforeNotify", System.Type.GetType("System.Int32"))
        dt.Columns.Add("MSGStatus", System.Type.GetType("System.String"))

        ' The two IT Return rows differ by return kind: the regular return is due "31" "of July"
        ' and the audited return "30" "of September".
        dt.Rows.Add(1, "IT Return", "Regular Return", "31", "of July", "Due Date of Filing Non Audited Return Is", 3, "")
        dt.Rows.Add(2, "IT Return", "Audited Return", "30", "of September", "Due Date of Filing Audited Return Is", 3, "")

        dt.Rows.Add(3, "TDS/TCS", "Quarter 1", "15", "of July", "Due Date of Filing TDS/TCS Return for Quarter 1 Is", 3, "")
        dt.Rows.Add(4, "TDS/TCS", "Quarter 2", "20", "of November", "Due Date of Filing TDS/TCS Return for Quarter 2 Is", 3, "")
        dt.Rows.Add(5, "TDS/TCS", "Quarter 3", "15", "of January", "Due Date of Filing TDS/TCS Return for Quarter 3 Is", 3, "")
        dt.Rows.Add(6, "TDS/TCS", "Quarter 4", "15", "of June", "Due Date of Filing TDS/TCS Return for Quarter 4 Is", 3, "")

        ' This is the only row with empty Particulars and a month phrase relative to the current
        ' month ("of Next Month") instead of a named month.
        dt.Rows.Add(7, "TDS Challan Payment", "", "7", "of Next Month", "Due date for TDS Challan Payment of TDS deducted in the month of", 3, "")

        ' The four Advance Tax rows share the same ReturnType and Particulars and differ only by
        ' month and message, so RowId is what tells them apart. Only the June row's message limits
        ' it to companies.
        dt.Rows.Add(8, "Advance Tax", "Installment Payment", "15", "of June", "Due Date of Advance Tax Payment (Applicable to companies only) Is", 3, "")
        dt.Rows.Add(9, "Advance Tax", "Installment Payment", "15", "of September", "Due Date of Advance Tax Payment Is", 3, "")
        dt.Rows.Add(10, "Advance Tax", "Installment Payment", "15", "of December", "Due Date of Advance Tax Payment Is", 3, "")
        dt.Rows.Add(11, "Advance Tax", "Installment Payment", "15", "of March", "Due Date of Advance Tax Payment Is", 3, "")

        ' AcceptChanges marks every row Unchanged. A caller that later checks RowState, or hands
        ' the table to a data adapter, therefore sees no pending inserts, and only its own edits
        ' show up as Modified.
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>
    ''' Writes the asset useful-life table to FinAssetComAct in one bulk insert, but only while that
    ''' table is empty. The rows are built locally and sent through SqlBulkCopy on
    ''' BriteRexMain.cnTPIT.
    ''' </summary>
    Public Shared Sub FillDepListComAct()
        Dim DTBus As DataTable
        ' This one query serves two purposes: it checks whether rows already exist, and on the
        ' first run its empty result becomes the container for the new rows. The column order in
        ' the select fixes the positional order of every Rows.Add below: RowId, AssetName,
        ' Assetcategory, UseFullLife.
        DTBus = Connect.GetTable("select RowId, AssetName,Assetcategory,UseFullLife from FinAssetComAct")
        ' If any row already exists, the fetched table is disposed and nothing is added or
        ' written.
        If DTBus.Rows.Count > 0 Then DTBus.Dispose() : Exit Sub


        ' AssetName carries a group prefix such as "Buildings-", "P&M-", "MV-" or "Ships-", while
        ' Assetcategory holds the group name. For example, "Buildings-Factory Building" falls in
        ' "Buildings" with 30.
        DTBus.Rows.Add(1, "Buildings (other than factory building) RCC Frame Structure", "Buildings", 60)
        DTBus.Rows.Add(1, "Buildings (other than factory building) Other than RCC Frame Structure", "Buildings", 30)
        DTBus.Rows.Add(1, "Buildings-Factory Building", "Buildings", 30)
        DTBus.Rows.Add(1, "Buildings-Fences, Wells, Tube Wells", "Buildings", 5)
        DTBus.Rows.Add(1, "Buildings-Others (including temporary structures etc.)", "Buildings", 3)

        DTBus.Rows.Add(1, "Bridges, Culverts, Bunders, etc. ", "Bridges, Culverts, Bunders etc.", 30)

        DTBus.Rows.Add(1, "Roads-Carpeted Roads-RCC", "Roads", 10)
        DTBus.Rows.Add(1, "Roads-Carpeted Roads-Other than RCC", "Roads", 5)
        DTBus.Rows.Add(1, "Roads-Non-Carpeted Roads", "Roads", 3)

        ' All P&M rows share the one category "Plant And Machinery". The industry ("Steel",
        ' "Power", "Oil And Gas", ...) appears only as a second prefix inside AssetName, so
        ' filtering by category cannot separate them.
        DTBus.Rows.Add(1, "P&M-General Plant & Machinery", "Plant And Machinery", 15)
        DTBus.Rows.Add(1, "P&M-Continuous Process Plant", "Plant And Machinery", 25)
        DTBus.Rows.Add(1, "P&M-Cinematograph Films", "Plant And Machinery", 13)
        DTBus.Rows.Add(1, "P&M-Projecting Equipments-for Film Exhibition", "Plant And Machinery", 13)
        DTBus.Rows.Add(1, "P&M-Recuperative, regenerative Glass Melting Furnaces", "Plant And Machinery", 13)
        DTBus.Rows.Add(1, "P&M-Glass Manufacturing Moulds", "Plant And Machinery", 8)
        DTBus.Rows.Add(1, "P&M-Float Glass Melting Furnaces", "Plant And Machinery", 10)
        DTBus.Rows.Add(1, "P&M-Mine & Quarries", "Plant And Machinery", 8)
        DTBus.Rows.Add(1, "P&M-Telecommunication Towers", "Plant And Machinery", 18)
        DTBus.Rows.Add(1, "P&M-Telecom Network Equipments", "Plant And Machinery", 13)
        DTBus.Rows.Add(1, "P&M-Telecom-Ducts, Cables & Optical Fibre", "Plant And Machinery", 18)
        DTBus.Rows.Add(1, "P&M-Satellites", "Plant And Machinery", 18)


        DTBus.Rows.Add(1, "P&M-Oil And Gas Refineries", "Plant And Machinery", 25)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Assets Processing Plants & Facilities", "Plant And Machinery", 25)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Petrochemical Plant", "Plant And Machinery", 25)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Storage Tanks And Related Equipments", "Plant And Machinery", 25)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Pipelines", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Drilling Rig", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Field Operation above Ground", "Plant And Machinery", 8)
        DTBus.Rows.Add(1, "P&M-Oil And Gas Loggers", "Plant And Machinery", 8)

        DTBus.Rows.Add(1, "P&M-Power-Thermal/Gas/Combined Cycle Plant", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Power-Hydro Plant", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Power-Nuclear Plant", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Power-Transmission Lines, Cables, other Network Assets", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Power-Wind Power Plant", "Plant And Machinery", 22)
        DTBus.Rows.Add(1, "P&M-Power-Electric Distribution Plant", "Plant And Machinery", 35)
        DTBus.Rows.Add(1, "P&M-Power-Gas Storage, Distribution Plant", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Power-Water Distribution Plant including Pipelines", "Plant And Machinery", 30)

        DTBus.Rows.Add(1, "P&M-Steel-Sinter Plant", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Steel-Blast Furnace", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Steel-Coke Ovens", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Steel-Rolling Mills in Steel Plant", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Steel-Basic Oxygen Furnace Converter", "Plant And Machinery", 25)

        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Pot Line", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Bauxite Crushing, Grinding Section", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Digester Section", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Turbine", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Equipments And Calcination", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Copper Smelter", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Roll Grinder", "Plant And Machinery", 40)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Soaking Pit", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Annealing Furnace", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Rolling Mills", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Equipment for Scalping, Slitting etc.", "Plant And Machinery", 30)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Surface Miner, Ripper Dozer etc used in Mines", "Plant And Machinery", 25)
        DTBus.Rows.Add(1, "P&M-Non-Ferros-Metal-Copper Refining Plant", "Plant And Machinery", 25)

        DTBus.Rows.Add(1, "P&M-Medical-Surgical-Machinery", "Plant And Machinery", 13)
        DTBus.Rows.Add(1, "P&M-Medical-Surgical-Other Equipments", "Plant And Machinery", 15)

        DTBus.Rows.Add(1, "P&M-Pharma-Chemicals-Reactors", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Pharma-Chemicals-Distillation Columns", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Pharma-Chemicals-Drying Equipments/Centriguges And Decanters", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Pharma-Chemicals-Vessel/Storage Tanks", "Plant And Machinery", 20)

        ' The two crane rows split at 100 tons: "more than 100 Tons" gets 20 and "less than 100
        ' Tons" gets 15.
        DTBus.Rows.Add(1, "P&M-Civil Construction-Concreting, Crushing, Piling And Road Making Equipments", "Plant And Machinery", 12)
        DTBus.Rows.Add(1, "P&M-Civil Construction-Heavy Lifting Cranes more than  100 Tons", "Plant And Machinery", 20)
        DTBus.Rows.Add(1, "P&M-Civil Construction-Heavy Lifting Cranes less than 100 Tons", "Plant And Machinery", 15)
        DTBus.Rows.Add(1, "P&M-Civil Construction-Transmission Lines, Tunneling Eqipments", "Plant And Machinery", 10)
        DTBus.Rows.Add(1, "P&M-Civil Construction-Earth Moving Equipments", "Plant And Machinery", 9)
        DTBus.Rows.Add(1, "P&M-Civil Construction-Others", "Plant And Machinery", 12)

        DTBus.Rows.Add(1, "P&M-Civil Salt Works", "Plant And Machinery", 15)

        DTBus.Rows.Add(1, "Furniture & Fixture-General", "Furniture And Fixture", 10)
        DTBus.Rows.Add(1, "Furniture & Fixture-Hotels, Schools, Cinema, Functions etc.", "Furniture And Fixture", 8)

        DTBus.Rows.Add(1, "MV-Motor Cycles, Scooters, Mopeds", "Motor Vehicles", 10)
        DTBus.Rows.Add(1, "MV-Buses, Lorries, Cars And Taxies used in business of hire", "Motor Vehicles", 6)
        DTBus.Rows.Add(1, "MV-Buses, Lorries, Cars And Taxies other than used in business of hire", "Motor Vehicles", 8)
        DTBus.Rows.Add(1, "MV-Tractors, Harvesting Combines, Heavy Vehicles", "Motor Vehicles", 8)
        DTBus.Rows.Add(1, "MV-Electric, Battery Or Fuel Cell Powered Vehicles", "Motor Vehicles", 8)

        ' Ocean-going and inland-water vessels are told apart only by the "Ocean Going" or
        ' "Inland-Waters" part of AssetName. Both use the category "Ships".
        DTBus.Rows.Add(1, "Ships-Ocean Going-Bulk Carriers And Liner Vessels", "Ships", 25)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Crude tankers, product Carriers & Easy Chemical Carriers", "Ships", 20)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Chemical And Acid Carriers-Stainless Steel tanks", "Ships", 25)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Chemical And Acid Carriers-other tanks", "Ships", 20)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Chemical And Acid Carriers-Liquified Gas Carriers", "Ships", 30)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Large Pessenger Vessels", "Ships", 30)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Coastal Service", "Ships", 30)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Offshore Supply & Support", "Ships", 20)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Catamarans, Other High Spped Ships/Boats", "Ships", 20)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Drill Ships", "Ships", 25)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Hovercrafts", "Ships", 15)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Fishing Vessel with Wooden Hull", "Ships", 10)
        DTBus.Rows.Add(1, "Ships-Ocean Going-Dredgers", "Ships", 14)
        DTBus.Rows.Add(1, "Ships-Inland-Waters-Speed Boats", "Ships", 13)
        DTBus.Rows.Add(1, "Ships-Inland-Waters-Other Vessels", "Ships", 28)

        DTBus.Rows.Add(1, "Aircraft Or Helicopters", "Aircrafts Or Helicopters", 20)
        DTBus.Rows.Add(1, "Railway Siding etc.", "Railways Sidings etc.", 15)
        DTBus.Rows.Add(1, "Ropeway Structures", "Roapway Structure", 15)

        DTBus.Rows.Add(1, "Office Equipments", "Office Equipments", 5)

        DTBus.Rows.Add(1, "Computer & Data Processing Units-Servers & Networks", "Computers, Data Processing Units", 6)
        DTBus.Rows.Add(1, "Computer & Data Processing Units-End User Devices-Desktops, Laptops", "Computers, Data Processing Units", 3)

        DTBus.Rows.Add(1, "Laboratory Equipments-General", "Laboratory Equipments", 10)
        DTBus.Rows.Add(1, "Laboratory Equipments-Educational Equipments", "Laboratory Equipments", 5)

        DTBus.Rows.Add(1, "Electrical Installation & Equipments", "Electrical Installation & Equipments", 10)

        DTBus.Rows.Add(1, "Hydraulic Works, Pipelines & Sluices", "Hydraulic Works, Pipelines & Sluices", 15)

        ' SqlBulkCopy needs an open connection. This line opens cnTPIT only if it is not already
        ' open, and nothing in this method closes it afterwards.
        If BriteRexMain.cnTPIT.State <> ConnectionState.Open Then BriteRexMain.cnTPIT.Open()

        ' SqlBulkCopy accepts only a SQL Server connection, so this path needs cnTPIT to be one.
        ' With no ColumnMappings set, columns are matched by ordinal, so the select's column order
        ' must line up with FinAssetComAct's own order. The Using block disposes the copier even
        ' if WriteToServer throws.
        Using dbBC As SqlBulkCopy = New SqlBulkCopy(BriteRexMain.cnTPIT)
            dbBC.DestinationTableName = "FinAssetComAct"
            dbBC.WriteToServer(DTBus)
            dbBC.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Runs only while Deduction80D is empty. It copies the 2018-19 medical-deduction entries from
    ''' Deduction into Deduction80D, then removes two of those three kinds from Deduction.
    ''' </summary>
    Public Shared Sub Dedution80ConvertToTable()
        BriteRexMain.StrSql = "select * from Deduction80D"
        ' As in FillDepListComAct, the fetched table is both the existence check and the
        ' schema-bearing container that the NewRow calls below build against.
        Dim dt80D As DataTable = Connect.GetTable(BriteRexMain.StrSql)
        If dt80D.Rows.Count > 0 Then Exit Sub

        ' Sorting by AssesseeNo keeps each assessee's entries together in the order they are added
        ' to Deduction80D.
        BriteRexMain.StrSql = "select * from Deduction where AY='2018-19' and strDeduction in ('Mediclaim Insurance Premium','Medical Expenditure','Preventive Health CheckUp') order by AssesseeNo"
        Dim dt As DataTable = Connect.GetTable(BriteRexMain.StrSql)

        Dim DrNew As DataRow
        For i As Int16 = 0 To dt.Rows.Count - 1
            DrNew = dt80D.NewRow
            ' Columns are renamed on the way across: strDeduction becomes Desc80D, DedOtherInfo
            ' becomes PremiumDesc, and DedGrossAmt becomes PremiumAmt.
            DrNew("AssesseeNo") = dt.Rows(i)("AssesseeNo").ToString
            DrNew("AY") = dt.Rows(i)("AY").ToString
            DrNew("Desc80D") = dt.Rows(i)("strDeduction").ToString
            DrNew("PremiumDesc") = dt.Rows(i)("DedOtherInfo").ToString
            ' Val reads the leading numeric part of the text. "25000" gives 25000, while an empty
            ' or non-numeric value gives 0, so a blank gross amount is stored as 0 instead of
            ' raising an error.
            DrNew("PremiumAmt") = Val(dt.Rows(i)("DedGrossAmt").ToString)
            dt80D.Rows.Add(DrNew)
        Next

        BriteRexMain.StrSql = "select * from Deduction80D"
        ' The same select text is passed with the filled table so that the rows added above are
        ' written back to Deduction80D.
        Connect.UpdateDataSet(BriteRexMain.StrSql, dt80D)

        ' The delete runs only after the save returns. If UpdateDataSet throws, the source rows
        ' stay in place. "Mediclaim Insurance Premium" rows are kept in Deduction, while the other
        ' two kinds then exist only in Deduction80D.
        BriteRexMain.StrSql = "Delete from Deduction where AY='2018-19' and strDeduction in ('Medical Expenditure','Preventive Health CheckUp')"
        Connect.RunSql(BriteRexMain.StrSql)

    End Sub


    ''' <summary>
    ''' Rewrites the state value "Odisha" to "Orissa" in every state column listed below, across 18
    ''' statements. Running it again changes nothing, because no row still matches 'Odisha'.
    ''' </summary>
    Public Shared Sub ChangeStateNameOdisha()
        ' With On Error Resume Next, any runtime error here, including one raised by RunSql, is
        ' skipped and the method returns normally without telling the caller.
        On Error Resume Next

        ' The UPDATE statements are joined with vbCrLf into a single batch, so all tables are sent
        ' to the server in one RunSql call. Each line pairs a table with the name of its own state
        ' column.
        BriteRexMain.StrSql = "update AssesseeInfo set PAState='Orissa' where PAState='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update AssesseeInfo set RAState='Orissa' where RAState='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update EmployerDetails set EmpState='Orissa' where EmpState='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update HPStandard set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update AOPIncomeAllocation set PartnerState='Orissa' where PartnerState='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update AOPTrustInvestmentSection13of3 set StateName='Orissa' where StateName='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update AOPTrustOtherInvestment set StateName='Orissa' where StateName='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update AOPTrustVoluntaryContribution set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update BusinessOrganisation set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update BussPartner set PartnerState='Orissa' where PartnerState='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update Donation set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update HoldingStatus set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update KeyPersonsDetails set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update ScheduleK set StateName='Orissa' where StateName='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update ShareHolderDetails set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update SubsidiaryCompany set State='Orissa' where State='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update SchALImmovable set StateName='Orissa' where StateName='Odisha'"
        BriteRexMain.StrSql = BriteRexMain.StrSql & vbCrLf & _
        "update SchALAOP set StateName='Orissa' where StateName='Odisha'"

        Connect.RunSql(BriteRexMain.StrSql)

    End Sub
End Class
