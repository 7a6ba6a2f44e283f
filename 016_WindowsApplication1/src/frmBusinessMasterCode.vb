''' <summary>
''' Builds a fixed in-memory list of business codes, shows it in a spreadsheet grid, and lets the
''' user tick the codes that apply to the current assessee. On load, FillNewBusinessCodeDetail fills
''' dtBusCode, grid columns 0 to 3 are bound to that table, and LoadDetails ticks column 4 for each
''' code already stored in BusinessNatureCode for intAssesseeNo. btnSave_Click replaces that
''' assessee's stored rows with the ticked grid rows. For assessment years from "2018-19" it also
''' asks frmBusiness to reload its code combo. txtSearch_TextChanged filters rows by changing only
''' their visibility, and sprBusiness_ButtonClicked removes ticks from some codes when strAY is
''' "2019-20" or earlier. Every method after loading reads codes back from grid cells by row index
''' rather than from dtBusCode, so all of them depend on the bound grid keeping columns 0 to 3 in
''' the same order.
''' </summary>
Public Class frmBusinessMasterCode
    ''' <summary>
    ''' Backing table for the grid. It is filled at most once per form instance, and its row order
    ''' becomes the grid's row order, which decides both the stripe pattern and the search order.
    ''' </summary>
    Dim dtBusCode As New DataTable
    ''' <summary>
    ''' Codes that sprBusiness_ButtonClicked refuses when strAY compares as "2019-20" or earlier.
    ''' Entries are matched exactly against the grid's code text, so "16019_1" here does not cover
    ''' the plain "16019" row.
    ''' </summary>
    Dim strCodeAY202021() As String = {"20023_1", "21008_1", "16019_1", "16020", "18018", "18019", "18020"}

    ''' <summary>
    ''' Creates four string columns, then adds one row per code in display order: sector heading,
    ''' subsector description, code text, and a section value. Across all rows the section value is
    ''' "44AD", "44AE", "44ADA" or empty. Codes are kept as strings rather than numbers, so leading
    ''' zeros such as "00002" and suffixes such as "_1" survive and are compared as plain text in
    ''' LoadDetails and in the click handler.
    ''' </summary>
    Private Sub FillNewBusinessCodeDetail()
        ' A non-empty table means this instance has already run the method. Leaving before
        ' Columns.Add matters because DataTable raises an exception when a column name that
        ' already exists is added again. It also keeps a second Load from doubling every row.
        If dtBusCode.Rows.Count > 0 Then Exit Sub

        ' BindDataColumn in the Load handler looks up columns by these names, so renaming a column
        ' here means changing the matching binding as well.
        dtBusCode.Columns.Add("Sector", GetType(System.String))
        dtBusCode.Columns.Add("SubSector", GetType(System.String))
        dtBusCode.Columns.Add("BusinessCode", GetType(System.String))
        dtBusCode.Columns.Add("BusSection", GetType(System.String))

        ' The first two rows carry codes "00002" and "00001" with an empty section, so ticking
        ' either one saves an empty BusSection for it.
        dtBusCode.Rows.Add("Not Applicable", "Not Applicable", "00002", "")
        dtBusCode.Rows.Add("SHARE OF INCOME FROM FIRM ONLY", "Share of Income from firm only", "00001", "")
        ' From here on, each group repeats its sector heading on every row. The search box matches
        ' against column 0, so typing part of a sector name reveals every row in that sector.
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Growing and manufacturing of tea", "01001", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Growing and manufacturing of coffee", "01002", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Growing and manufacturing of rubber", "01003", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Market gardening and horticulture specialties", "01004", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Raising of silk worms and production of silk", "01005", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Raising of bees and production of honey", "01006", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Raising of poultry and production of eggs", "01007", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Rearing of sheep and production of wool", "01008", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Rearing of animals and production of animal products", "01009", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Agricultural and animal husbandry services", "01010", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Soil conservation, soil testing and soil desalination services", "01011", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Hunting, trapping and game propagation services", "01012", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Growing of timber, plantation, operation of tree nurseries and conserving of forest", "01013", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Gathering of tendu leaves", "01014", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Gathering of other wild growing materials", "01015", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Forestry service activities, timber cruising, afforestation and reforestation", "01016", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Logging service activities, transport of logs within the forest", "01017", "44AD")
        dtBusCode.Rows.Add("AGRICULTURE,ANIMAL HUSBANDRY & FORESTRY", "Other agriculture, animal husbandry or forestry activity n.e.c", "01018", "44AD")
        dtBusCode.Rows.Add("FISH FARMING", "Fishing on commercial basis in inland waters", "02001", "44AD")
        dtBusCode.Rows.Add("FISH FARMING", "Fishing on commercial basis in ocean and coastal areas", "02002", "44AD")
        dtBusCode.Rows.Add("FISH FARMING", "Fish farming", "02003", "44AD")
        dtBusCode.Rows.Add("FISH FARMING", "Gathering of marine materials such as natural pearls, sponges, coral etc.", "02004", "44AD")
        dtBusCode.Rows.Add("FISH FARMING", "Services related to marine and fresh water fisheries, fish hatcheries and fish farms", "02005", "44AD")
        dtBusCode.Rows.Add("FISH FARMING", "Other Fish farming activity n.e.c", "02006", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining and agglomeration of hard coal", "03001", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining and agglomeration of lignite", "03002", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Extraction and agglomeration of peat", "03003", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Extraction of crude petroleum and natural gas", "03004", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Service activities incidental to oil and gas extraction excluding surveying", "03005", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of uranium and thorium ores", "03006", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of iron ores", "03007", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of non ferrous metal ores, except uranium and thorium ores", "03008", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of gemstones", "03009", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of chemical and fertilizer minerals", "03010", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of quarrying of abrasive materials", "03011", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining of mica, graphite and asbestos", "03012", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Quarrying of stones (marble granite dolomite), sand and clay", "03013", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Other mining and quarrying", "03014", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Mining and production of salt", "03015", "44AD")
        dtBusCode.Rows.Add("MINING AND QUARRYING", "Other mining and quarrying n.e.c", "03016", "44AD")
        ' This is the largest group, running from "04001" to "04099" with a single section value.
        ' Row order, not code order, decides where rows appear in the grid, but here the two
        ' match.
        dtBusCode.Rows.Add("MANUFACTURING", "Production, processing and preservation of meat and meat products", "04001", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Production, processing and preservation of fish and fish products", "04002", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of vegetable oil, animal oil and fats", "04003", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Processing of fruits, vegetables and edible nuts", "04004", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of dairy products", "04005", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of sugar", "04006", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of cocoa, chocolates and sugar confectionery", "04007", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Flour milling", "04008", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Rice milling", "04009", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Dal milling", "04010", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other grain mill products", "04011", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of bakery products", "04012", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of starch products", "04013", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of animal feeds", "04014", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other food products", "04015", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacturing of wines", "04016", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of beer", "04017", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of malt liquors", "04018", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Distilling and blending of spirits, production of ethyl alcohol", "04019", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of mineral water", "04020", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of soft drinks", "04021", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other non alcoholic beverages", "04022", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of tobacco products", "04023", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of textiles (other than by handloom)", "04024", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of textiles using handlooms (khadi)", "04025", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of carpet, rugs, blankets, shawls etc. (other than by hand)", "04026", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of carpet, rugs, blankets, shawls etc. by hand", "04027", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of wearing apparel", "04028", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Tanning and dressing of leather", "04029", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of luggage, handbags and the like saddler and harness", "04030", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of footwear", "04031", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of wood and wood products, cork, straw and plaiting material", "04032", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of paper and paper products", "04033", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Publishing, printing and reproduction of recorded media", "04034", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of coke oven products", "04035", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of refined petroleum products", "04036", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Processing of nuclear fuel", "04037", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of fertilizers and nitrogen compounds", "04038", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of plastics in primary forms and of synthetic rubber", "04039", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of paints, varnishes and similar coatings", "04040", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of pharmaceuticals, medicinal chemicals and botanical products", "04041", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of soap and detergents", "04042", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other chemical products", "04043", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of man made fibers", "04044", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of rubber products", "04045", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of plastic products", "04046", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of glass and glass products", "04047", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of cement, lime and plaster", "04048", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of articles of concrete, cement and plaster", "04049", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of Bricks", "04050", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other clay and ceramic products", "04051", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other non metallic mineral products", "04052", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of pig iron, sponge iron, Direct Reduced Iron etc.", "04053", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of Ferro alloys", "04054", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of Ingots, billets, blooms and slabs etc.", "04055", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of steel products", "04056", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of basic precious and non ferrous metals", "04057", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of non metallic mineral products", "04058", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Casting of metals", "04059", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of fabricated metal products", "04060", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of engines and turbines", "04061", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of pumps and compressors", "04062", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of bearings and gears", "04063", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of ovens and furnaces", "04064", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of lifting and handling equipment", "04065", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other general purpose machinery", "04066", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of agricultural and forestry machinery", "04067", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of Machine Tools", "04068", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of machinery for metallurgy", "04069", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of machinery for mining, quarrying and constructions", "04070", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of machinery for processing of food and beverages", "04071", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of machinery for leather and textile", "04072", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of weapons and ammunition", "04073", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other special purpose machinery", "04074", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of domestic appliances", "04075", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of office, accounting and computing machinery", "04076", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of electrical machinery and apparatus", "04077", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of Radio, Television, communication equipment and apparatus", "04078", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of medical and surgical equipment", "04079", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of industrial process control equipment", "04080", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of instruments and appliances for measurements and navigation", "04081", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of optical instruments", "04082", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of watches and clocks", "04083", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of motor vehicles", "04084", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of body of motor vehicles", "04085", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of parts and accessories of motor vehicles and engines", "04086", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Building and repair of ships and boats", "04087", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of railway locomotive and rolling stocks", "04088", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of aircraft and spacecraft", "04089", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of bicycles", "04090", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of other transport equipment", "04091", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of furniture", "04092", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of jewellery", "04093", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of sports goods", "04094", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of musical instruments", "04095", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Manufacture of games and toys", "04096", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Other manufacturing n.e.c.", "04097", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Recycling of metal waste and scrap", "04098", "44AD")
        dtBusCode.Rows.Add("MANUFACTURING", "Recycling of non  metal waste and scrap", "04099", "44AD")
        dtBusCode.Rows.Add("ELECTRITY, GAS AND WATER", "Production, collection and distribution of electricity", "05001", "44AD")
        dtBusCode.Rows.Add("ELECTRITY, GAS AND WATER", "Manufacture and distribution of gas", "05002", "44AD")
        dtBusCode.Rows.Add("ELECTRITY, GAS AND WATER", "Collection, purification and distribution of water", "05003", "44AD")
        dtBusCode.Rows.Add("ELECTRITY, GAS AND WATER", "Other essential commodity service n.e.c", "05004", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Site preparation works", "06001", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Building of complete constructions or parts  civil contractors", "06002", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Building installation", "06003", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Building completion", "06004", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Construction and maintenance of roads, rails, bridges, tunnels, ports, harbour, runways etc.", "06005", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Construction and maintenance of power plants", "06006", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Construction and maintenance of industrial plants", "06007", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Construction and maintenance of power transmission and telecommunication lines", "06008", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Construction of water ways and water reservoirs", "06009", "44AD")
        dtBusCode.Rows.Add("CONSTRUCTION", "Other construction activity n.e.c.", "06010", "44AD")
        dtBusCode.Rows.Add("REAL ESTATE AND RENTING SERVICES", "Purchase, sale and letting of leased buildings (residential and non residential)", "07001", "44AD")
        dtBusCode.Rows.Add("REAL ESTATE AND RENTING SERVICES", "Operating of real estate of self owned buildings (residential and non residential)", "07002", "44AD")
        dtBusCode.Rows.Add("REAL ESTATE AND RENTING SERVICES", "Developing and sub dividing real estate into lots", "07003", "44AD")
        dtBusCode.Rows.Add("REAL ESTATE AND RENTING SERVICES", "Real estate activities on a fee or contract basis", "07004", "44AD")
        dtBusCode.Rows.Add("REAL ESTATE AND RENTING SERVICES", "Other real estate renting services n.e.c", "07005", "44AD")
        ' "08001" is the only row in this group with "44AE". Sections are set row by row rather
        ' than per sector, so neighbouring rows of one sector can hold different values.
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of land transport equipment", "08001", "44AE")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of water transport equipment", "08002", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of air transport equipment", "08003", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of agricultural machinery and equipment", "08004", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of construction and civil engineering machinery", "08005", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of office machinery and equipment", "08006", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of other machinery and equipment n.e.c.", "08007", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of personal and household goods n.e.c.", "08008", "44AD")
        dtBusCode.Rows.Add("RENTING OF MACHINERY", "Renting of other machinery n.e.c.", "08009", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale and retail sale of motor vehicles", "09001", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Repair and maintenance of motor vehicles", "09002", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Sale of motor parts and accessories  wholesale and retail", "09003", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of automotive fuel", "09004", "44AD")
        ' This row has an empty section inside an otherwise "44AD" group, so the BusSection saved
        ' for this code is an empty string.
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "General commission agents, commodity brokers and auctioneers", "09005", "")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of agricultural raw material", "09006", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of food and beverages and tobacco", "09007", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of household goods", "09008", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of metals and metal ores", "09009", "44AD")
        ' This subsector text repeats the text of "09008" under a different code. Saving and
        ' LoadDetails both work by the code column, so the two remain separate, independently
        ' tickable rows.
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of household goods", "09010", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of construction material", "09011", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of hardware and sanitary fittings", "09012", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of cotton and jute", "09013", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of raw wool and raw silk", "09014", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of other textile fibres", "09015", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of industrial chemicals", "09016", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of fertilizers and pesticides", "09017", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of electronic parts and equipment", "09018", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of other machinery, equipment and supplies", "09019", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of waste, scrap and materials for re cycling", "09020", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of food, beverages and tobacco in specialized stores", "09021", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of other goods in specialized stores", "09022", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale in non specialized stores", "09023", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of textiles, apparel, footwear, leather goods", "09024", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of other household appliances", "09025", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of hardware, paint and glass", "09026", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Wholesale of other products n.e.c", "09027", "44AD")
        dtBusCode.Rows.Add("WHOLESALE AND RETAIL TRADE", "Retail sale of other products n.e.c", "09028", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Hotels Star rated", "10001", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Hotels Non star rated", "10002", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Motels, Inns and Dharmshalas", "10003", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Guest houses and circuit houses", "10004", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Dormitories and hostels at educational institutions", "10005", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Short stay accommodations n.e.c.", "10006", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Restaurants with bars", "10007", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Restaurants without bars", "10008", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Canteens", "10009", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Independent caterers", "10010", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Casinos and other games of chance", "10011", "44AD")
        dtBusCode.Rows.Add("HOTELS, RESTAURANTS AND HOSPITALITY SERVICES", "Other hospitality services n.e.c.", "10012", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Travel agencies and tour operators", "11001", "44AD")
        ' In this sector the section switches between "44AD" and "44AE" from row to row, for
        ' example "11001" has "44AD" while "11002" has "44AE".
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Packers and movers", "11002", "44AE")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Passenger land transport", "11003", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Air transport", "11004", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Transport by urban sub urban railways", "11005", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Inland water transport", "11006", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Sea and coastal water transport", "11007", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Freight transport by road", "11008", "44AE")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Freight transport by railways", "11009", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Forwarding of freight", "11010", "44AE")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Receiving and acceptance of freight", "11011", "44AE")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Cargo handling", "11012", "44AE")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Storage and warehousing", "11013", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Transport via pipelines (transport of gases, liquids, slurry and other commodities)", "11014", "44AD")
        dtBusCode.Rows.Add("TRANSPORT & LOGISTICS SERVICES", "Other Transport & Logistics services n.e.c", "11015", "44AE")
        dtBusCode.Rows.Add("POST AND TELECOMMUNICATION SERVICES", "Post and courier activities", "12001", "44AD")
        dtBusCode.Rows.Add("POST AND TELECOMMUNICATION SERVICES", "Basic telecom services", "12002", "44AD")
        dtBusCode.Rows.Add("POST AND TELECOMMUNICATION SERVICES", "Value added telecom services", "12003", "44AD")
        dtBusCode.Rows.Add("POST AND TELECOMMUNICATION SERVICES", "Maintenance of telecom network", "12004", "44AD")
        dtBusCode.Rows.Add("POST AND TELECOMMUNICATION SERVICES", "Activities of the cable operators", "12005", "44AD")
        dtBusCode.Rows.Add("POST AND TELECOMMUNICATION SERVICES", "Other Post & Telecommunication services n.e.c", "12006", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Commercial banks, saving banks and discount houses", "13001", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Specialised institutions granting credit", "13002", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Financial leasing", "13003", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Hire purchase financing", "13004", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Housing finance activities", "13005", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Commercial loan activities", "13006", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Credit cards", "13007", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Mutual funds", "13008", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Chit fund", "13009", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Investment activities", "13010", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Life insurance", "13011", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Pension funding", "13012", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Non life insurance", "13013", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Administration of financial markets", "13014", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Stock brokers, sub brokers and related activities", "13015", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Financial advisers, mortgage advisers and brokers", "13016", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Foreign exchange services", "13017", "44AD")
        dtBusCode.Rows.Add("FINANCIAL INTERMEDIATION SERVICES", "Other financial intermediation services n.e.c.", "13018", "44AD")
        ' Most rows of this sector carry "44ADA", but "14007", "14009" and "14010" carry "44AD".
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Software development", "14001", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Other software consultancy", "14002", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Data processing", "14003", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Database activities and distribution of electronic content", "14004", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Other IT enabled services", "14005", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "BPO services", "14006", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Cyber cafe", "14007", "44AD")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Maintenance and repair of office, accounting and computing machinery", "14008", "44ADA")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Computer training and educational institutes", "14009", "44AD")
        dtBusCode.Rows.Add("COMPUTER AND RELATED SERVICES", "Other computation related services n.e.c.", "14010", "44AD")
        dtBusCode.Rows.Add("RESEARCH AND DEVELOPMENT", "Natural sciences and engineering", "15001", "44AD")
        dtBusCode.Rows.Add("RESEARCH AND DEVELOPMENT", "Social sciences and humanities", "15002", "44AD")
        dtBusCode.Rows.Add("RESEARCH AND DEVELOPMENT", "Other Research & Development activities n.e.c", "15003", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Legal profession", "16001", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Accounting, book keeping and auditing profession", "16002", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Tax consultancy", "16003", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Architectural profession", "16004", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Engineering and technical consultancy", "16005", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Advertising", "16006", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Fashion designing", "16007", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Interior decoration", "16008", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Photography", "16009", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Auctioneers", "16010", "44AD")
        ' "16011" here and "16013" two rows down have an empty section, while the rest of this
        ' sector carries "44AD" or "44ADA".
        dtBusCode.Rows.Add("PROFESSIONS", "Business brokerage", "16011", "")
        dtBusCode.Rows.Add("PROFESSIONS", "Market research and public opinion polling", "16012", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Business and management consultancy activities", "16013", "")
        dtBusCode.Rows.Add("PROFESSIONS", "Labour recruitment and provision of personnel", "16014", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Investigation and security services", "16015", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Building cleaning and industrial cleaning activities", "16016", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Packaging activities", "16017", "44AD")
        dtBusCode.Rows.Add("PROFESSIONS", "Secretarial activities", "16018", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Other professional services n.e.c", "16019", "44AD")
        ' Suffixed codes such as "16019_1" sit directly after their base code. "16019_1" and
        ' "16020" are both in strCodeAY202021, so the click handler clears their ticks for years
        ' up to "2019-20".
        dtBusCode.Rows.Add("PROFESSIONS", "Medical Profession", "16019_1", "44ADA")
        dtBusCode.Rows.Add("PROFESSIONS", "Film Artist", "16020", "44ADA")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Primary education", "17001", "44AD")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Secondary senior secondary education", "17002", "44AD")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Technical and vocational secondary senior secondary education", "17003", "44AD")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Higher education", "17004", "44AD")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Education by correspondence", "17005", "44AD")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Coaching centres and tuitions", "17006", "44AD")
        dtBusCode.Rows.Add("EDUCATION SERVICES", "Other education services n.e.c.", "17007", "44AD")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "General hospitals", "18001", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Speciality and super speciality hospitals", "18002", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Nursing homes", "18003", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Diagnostic centres", "18004", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Pathological laboratories", "18005", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Independent blood banks", "18006", "44AD")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Medical transcription", "18007", "44AD")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Independent ambulance services", "18008", "44AD")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Medical suppliers, agencies and stores", "18009", "44AD")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Medical clinics", "18010", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Dental practice", "18011", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Ayurveda practice", "18012", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Unani practice", "18013", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Homeopathy practice", "18014", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Nurses physiotherapists or other para medical practitioners", "18015", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Veterinary hospitals and practice", "18016", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Medical education", "18017", "44ADA")
        ' "18018", "18019" and "18020" are in strCodeAY202021 as well and are refused in the same
        ' way for those years.
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Medical research", "18018", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Practice of other alternative medicine", "18019", "44ADA")
        dtBusCode.Rows.Add("HEALTH CARE SERVICES", "Other healthcare services", "18020", "44ADA")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Social work activities with accommodation (orphanages and old age homes)", "19001", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Social work activities without accommodation (Creches)", "19002", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Industry associations, chambers of commerce", "19003", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Professional organisations", "19004", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Trade unions", "19005", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Religious organizations", "19006", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Political organisations", "19007", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Other membership organisations n.e.c. (rotary clubs, book clubs and philatelic clubs)", "19008", "44AD")
        dtBusCode.Rows.Add("SOCIAL AND COMMUNITY WORK", "Other Social or community service n.e.c", "19009", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Motion picture production", "20001", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Film distribution", "20002", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Film laboratories", "20003", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Television channel productions", "20004", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Television channels broadcast", "20005", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Video production and distribution", "20006", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Sound recording studios", "20007", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Radio recording and distribution", "20008", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Stage production and related activities", "20009", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Individual artists excluding authors", "20010", "44ADA")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Literary activities", "20011", "44ADA")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Other cultural activities n.e.c", "20012", "44ADA")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Circuses and race tracks", "20013", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Video Parlours", "20014", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "News agency activities", "20015", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Library and archives activities", "20016", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Museum activities", "20017", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Preservation of historical sites and buildings", "20018", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Botanical and zoological gardens", "20019", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Operation and maintenance of sports facilities", "20020", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Activities of sports and game schools", "20021", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Organisation and operation of indoor outdoor sports and promotion and production of sporting events", "20022", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Other sporting activities n.e.c.", "20023", "44AD")
        ' "20023_1", and "21008_1" further down, are the remaining suffixed codes in
        ' strCodeAY202021. Their base codes "20023" and "21008" are not in the list and are
        ' accepted in every year.
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Sports Management", "20023_1", "44AD")
        dtBusCode.Rows.Add("CULTURE AND SPORT", "Other recreational activities n.e.c", "20024", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Hair dressing and other beauty treatment", "21001", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Funeral and related activities", "21002", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Marriage bureaus", "21003", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Pet care services", "21004", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Sauna and steam baths, massage salons etc", "21005", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Astrological and spiritualists activities", "21006", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Private households as employers of domestic staff", "21007", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Other services n.e.c", "21008", "44AD")
        dtBusCode.Rows.Add("OTHER SERVICES", "Event Management", "21008_1", "44AD")
        dtBusCode.Rows.Add("EXTRA TERRITORIAL ORGANISATIONS AND BODIES", "Extra territorial organisations and bodies (IMF, World Bank,European Commission etc.)", "22001", "44AD")
        ' Every co-operative row has an empty section and a code beginning "230". Codes "23001" to
        ' "23009" contain "2300", so the click handler's substring branch refuses them for years
        ' up to "2019-20".
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Banking/Credit Facilities to its members", "23001", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Cottage Industry", "23002", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Marketing of Agricultural produce grown by its members", "23003", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Purchase of Agricultural Implements, seeds, livestock or other articles intended for agriculture for the purpose of supplying to its members.", "23004", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Processing, without the aid of power, of the agricultural Produce of its members.", "23005", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Collective disposal of Labour of its members", "23006", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Fishing or allied activities for the purpose of supplying to its members.", "23007", "")
        ' This is the longest description in the list. The Load handler sets every row to its own
        ' preferred height rather than a fixed one, so row height follows content such as this.
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Primary cooperative society engaged in supplying Milk, oilseeds, fruits or vegetables raised or grown by its members to Federal cooperative society engaged in supplying Milk, oilseeds, fruits or vegetables/Government or local authority/Government Company /  corporation established by or under a Central, State or Provincial Act", "23008", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Consumer Cooperative Society Other than specified in 80P(2a) or 80P(2b)", "23009", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Other Cooperative Society engaged in activities Other than specified in 80P(2a) or 80P(2b)", "23010", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Interest/Dividend from Investment in other co-operative society", "23011", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Income from Letting of godowns / warehouses for storage, processing / facilitating the marketing of commodities", "23012", "")
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Others", "23013", "")
        ' This is the last row. A code appended after it lands at the end of the grid and gets a
        ' stripe according to whether its index is odd.
        dtBusCode.Rows.Add("CO-OPERATIVE SOCIETY AND ACTIVITIES", "Federal milk co-operative society", "23014", "")

    End Sub

    ''' <summary>
    ''' Order matters here. The table must be filled before it is bound, and LoadDetails must run
    ''' after binding because it finds codes by reading grid cells. Called before binding, it would
    ''' see no rows with data and tick nothing.
    ''' </summary>
    Private Sub frmBusinessMasterCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Panel1)
        ' intRowHeight carries each row's preferred height from the query to the assignment inside
        ' the loop. intIndex is a Short, whose range is far above the 367 rows added to the table.
        Dim intRowHeight As Integer = 0, intIndex As Short = 0

        FillNewBusinessCodeDetail()

        ' These flags stop the grid from resizing columns, from assigning cell types from the
        ' data, and from creating columns from the table. As a result only the explicit bindings
        ' below decide what is shown. Column 4 stays unbound and keeps the cell type it already
        ' has, which is what holds the True/False ticks that save and LoadDetails read.
        sprBusiness_Sheet1.DataAutoSizeColumns = False
        sprBusiness_Sheet1.DataAutoCellTypes = False
        sprBusiness_Sheet1.AutoGenerateColumns = False
        sprBusiness_Sheet1.DataSource = dtBusCode

        ' Grid columns 0 to 3 take Sector, SubSector, BusinessCode and BusSection. The other
        ' methods read these by index, with 2 as the code, so moving a binding changes what is
        ' searched, saved and matched.
        sprBusiness_Sheet1.BindDataColumn(0, "Sector")
        sprBusiness_Sheet1.BindDataColumn(1, "SubSector")
        sprBusiness_Sheet1.BindDataColumn(2, "BusinessCode")
        sprBusiness_Sheet1.BindDataColumn(3, "BusSection")

        ' The loop runs over the rows holding data, which after binding means one grid row per
        ' table row.
        For intIndex = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
            ' The preferred height is asked for row by row and applied at once, so each row is
            ' sized to its own content.
            intRowHeight = sprBusiness_Sheet1.Rows(intIndex).GetPreferredHeight()
            sprBusiness_Sheet1.Rows(intIndex).Height = intRowHeight
            ' Odd indices 1, 3, 5 and so on are shaded, giving alternating stripes, and locked
            ' rows keep their default colour. Both operands of And are evaluated, which costs only
            ' a second property read here.
            If intIndex Mod 2 = 1 And sprBusiness_Sheet1.Rows(intIndex).Locked = False Then
                ' The colour is built from RGB 236, 229, 255. The CByte then CInt conversions only
                ' confirm that each value fits in a byte before it is passed on as an Integer.
                sprBusiness_Sheet1.Rows(intIndex).BackColor = Color.FromArgb(CInt(CByte(236)), CInt(CByte(229)), CInt(CByte(255)))
            End If
        Next

        LoadDetails()
    End Sub

    ''' <summary>
    ''' Saves by replacing rather than merging. Every stored row for intAssesseeNo is deleted, then
    ''' one row is inserted for each ticked grid row, so after a successful save the database holds
    ''' exactly the ticked codes and nothing else.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim tblSave As DataTable, drSave As DataRow, intIndex As Integer = 0

        ' Deleting first means the query below returns no rows, so nothing already stored needs to
        ' be compared or updated.
        StrSql = "DELETE FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo & ""
        RunSql(StrSql)

        ' Run after the delete, this SELECT yields an empty table that still carries the
        ' BusinessNatureCode columns, which is all NewRow needs to build rows with the right
        ' shape.
        StrSql = "SELECT * FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo & ""
        tblSave = GetTable(StrSql)

        ' The loop goes by row index, not by visibility, so a row hidden by the search box is
        ' still saved if it is ticked.
        For intIndex = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
            ' Column 4 is the tick column. An untouched or unticked cell does not compare equal to
            ' True, so that row is skipped.
            If sprBusiness_Sheet1.Cells(intIndex, 4).Value = True Then
                drSave = tblSave.NewRow()
                ' Each new row is stamped with the same assessee number used in the delete, which
                ' keeps the replace-all scoped to this assessee.
                drSave("AssesseeNo") = intAssesseeNo
                drSave("Sector") = CStr(sprBusiness_Sheet1.Cells(intIndex, 0).Text)
                drSave("SubSector") = CStr(sprBusiness_Sheet1.Cells(intIndex, 1).Text)
                ' The grid's BusinessCode column is stored in the database column named Code.
                ' LoadDetails reads it back under that name to restore the ticks.
                drSave("Code") = CStr(sprBusiness_Sheet1.Cells(intIndex, 2).Text)
                ' The value is copied as cell text, so rows with an empty section are stored as
                ' empty strings.
                drSave("BusSection") = CStr(sprBusiness_Sheet1.Cells(intIndex, 3).Text)
                tblSave.Rows.Add(drSave)
            End If
        Next

        ' StrSql has not been reassigned since the SELECT, so UpdateDataSet receives the same
        ' query that produced tblSave's columns, together with the newly added rows.
        UpdateDataSet(StrSql, tblSave)
        ' strAY is compared as text. For values shaped like "2019-20" this orders by year:
        ' "2019-20" >= "2018-19" holds because the strings first differ at the fourth character,
        ' "9" against "8". IsHandleCreated is True only while frmBusiness has a window handle, so
        ' a form that has not been shown is not touched.
        If frmBusiness.IsHandleCreated And strAY >= "2018-19" Then
            frmBusiness.LoadCodeCombo()
        End If
    End Sub

    ''' <summary>
    ''' Ticks the grid rows whose codes are already stored for intAssesseeNo. For each stored row it
    ''' scans the grid from the top and stops at the first row whose code text matches. A stored
    ''' code with no matching grid row is passed over without any message. It only sets ticks and
    ''' never clears them, so it relies on being run on a freshly bound grid. With 3 stored codes
    ''' and 367 grid rows it makes at most 3 × 367 = 1,101 comparisons.
    ''' </summary>
    Private Sub LoadDetails()
        Dim tblDetails As DataTable, intIndex1 As Integer = 0, intIndex2 As Integer = 0

        ' Four columns are selected, but only Code is read in the loop below.
        StrSql = "SELECT Sector,SubSector,Code,BusSection FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo & ""
        tblDetails = GetTable(StrSql)

        ' An assessee with nothing stored returns an empty table, the outer loop runs zero times,
        ' and every row stays unticked.
        For intIndex1 = 0 To tblDetails.Rows.Count - 1
            For intIndex2 = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
                ' Both sides are trimmed, so surrounding spaces on either value do not block a
                ' match. The comparison is otherwise exact and case-sensitive, so a stored "16019"
                ' ticks only the "16019" row and not "16019_1".
                If tblDetails.Rows(intIndex1)("Code").ToString().Trim = CStr(sprBusiness_Sheet1.Cells(intIndex2, 2).Text).Trim Then
                    sprBusiness_Sheet1.Cells(intIndex2, 4).Value = True
                    ' This leaves only the inner loop, so the search moves on to the next stored
                    ' code.
                    Exit For
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs on every change to the search text. A row stays visible when the text appears, ignoring
    ''' case, in its sector, subsector or code column; the section column is not searched. An empty
    ''' box shows every row, because every string contains the empty string, so clearing the box
    ''' restores the full list. For example, typing "tea" keeps "Growing and manufacturing of tea"
    ''' but also "Sauna and steam baths, massage salons etc", because "STEAM" contains "TEA".
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Dim intIndex As Integer = 0
        For intIndex = 0 To sprBusiness_Sheet1.NonEmptyRowCount - 1
            ' Both sides are uppercased before Contains, which makes the test case-insensitive.
            ' Searching "1400" matches codes "14001" to "14009" through column 2, while "14010" is
            ' hidden because it contains "1401" instead.
            If (sprBusiness_Sheet1.Cells(intIndex, 0).Text.ToUpper.Contains(txtSearch.Text.ToUpper)) Or (sprBusiness_Sheet1.Cells(intIndex, 1).Text.ToUpper.Contains(txtSearch.Text.ToUpper)) Or (sprBusiness_Sheet1.Cells(intIndex, 2).Text.ToUpper.Contains(txtSearch.Text.ToUpper)) Then
                ' Only visibility changes here. Row indices, tick values and stripe colours stay
                ' as they were, so save and LoadDetails still see every row.
                sprBusiness_Sheet1.Rows(intIndex).Visible = True
            Else
                ' Hidden rows keep their ticks and are still written by btnSave_Click.
                sprBusiness_Sheet1.Rows(intIndex).Visible = False
            End If
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closes without saving, so any ticks changed since the last save are not written to
        ' BusinessNatureCode.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles clicks on button-type cells and acts on the tick column of the clicked row. When
    ''' strAY compares as "2019-20" or earlier, it shows a message and clears the tick on codes
    ''' listed in strCodeAY202021 or containing "2300"; for later years every code is accepted.
    ''' Example: with strAY "2019-20", a click on "18018" gives IndexOf 4, so the tick is cleared.
    ''' With strAY "2020-21" the outer If is false and nothing happens.
    ''' </summary>
    Private Sub sprBusiness_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusiness.ButtonClicked
        ' The check runs whether the click sets or clears the tick. Forcing False leaves an
        ' already unticked row unticked, so unticking a listed code still shows the message but
        ' has no other effect.
        If strAY <= "2019-20" Then
            ' IndexOf compares exact text and returns -1 when the code is absent, so only a
            ' non-negative result marks a listed code.
            Dim vIndex As Short = strCodeAY202021.ToList().IndexOf(sprBusiness_Sheet1.Cells(e.Row, 2).Text)
            If vIndex >= 0 Then   '20023_1, 21008_1, 16019_1, 16020, 18018, 18019, 18020
                ' The message names the clicked code by reading column 2 of the same row that is
                ' being reset.
                ShowErrorMessage("Business Code " & sprBusiness_Sheet1.Cells(e.Row, 2).Text.ToString & " Applicable from AY 2020-21.")
                ' Resetting column 4 undoes the click, so the refused code is not saved unless it
                ' is ticked again in a later year.
                sprBusiness_Sheet1.Cells(e.Row, 4).Value = False
            ElseIf sprBusiness_Sheet1.Cells(e.Row, 2).Text.Contains("2300") Then
                ' This branch uses the same message and the same reset as the listed-code branch,
                ' so the user sees no difference between the two kinds of refusal.
                ShowErrorMessage("Business Code " & sprBusiness_Sheet1.Cells(e.Row, 2).Text.ToString & " Applicable from AY 2020-21.")
                sprBusiness_Sheet1.Cells(e.Row, 4).Value = False
            End If
        End If
    End Sub

End Class
