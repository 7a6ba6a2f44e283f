/*
 * Maps a free-text country or territory name to a short numeric code held as a string. The name is
 * normalized by trimming surrounding spaces and upper-casing it, then looked up in one large
 * switch whose labels are exact upper-case spellings. A matched label yields a fixed string of one
 * to four digits. A few catch-all labels yield "9998" or "9999", and any other input yields an
 * empty string. No state is kept between calls, so the result depends only on the argument.
 */
using System;

using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;
using System.Windows.Forms;
using Microsoft.VisualBasic;
namespace ElveTra
{
    static partial class TPITRMod1
    {

        /// <summary>
        /// Returns the code for strCountry by exact label match after normalization, for example "
        /// canada " becomes "CANADA", which gives "1". The result is never null: a recognized name
        /// gives its digits and an unrecognized one gives "". Several different names share one
        /// code, so the code cannot be turned back into a unique name. Callers should also treat
        /// the result as text, because the leading zero of "02" would be lost if it were parsed as
        /// a number.
        /// </summary>
        public static string GetCountryCode(string strCountry)
        {
            // Starts as null but is overwritten from strCountryCode just before the return, so
            // null never reaches the caller.
            string functionReturnValue = null;
            // Each case label and the default branch assign a string literal here, so after the
            // switch this always holds a non-null value.
            string strCountryCode = null;
            // Strings.Trim from Microsoft.VisualBasic returns an empty string for a null argument,
            // so a null name falls to the default branch instead of throwing. Only leading and
            // trailing spaces are removed, so a doubled inner space such as "UNITED  STATES"
            // matches nothing. ToUpper uses the current culture, so under a culture with different
            // casing rules, such as Turkish, a lowercase "i" may not become the "I" the labels
            // expect. Matching is exact: a prefix, a plural or an alternative spelling of a label
            // gets "".
            switch (Strings.Trim(strCountry).ToUpper())
            {
                // This label and "USA" further down both cover the same country with different
                // strings, "2" and "02". The two results compare unequal as strings, but both
                // parse to the number 2.
                case "UNITED STATES":
                    strCountryCode = //United States Of America
                    "2";
                    break;
                case "AFGHANISTAN":
                    strCountryCode = //Afghanistan
                    "93";
                    break;
                // Alaska's code has four digits, while Canada's has one. Code length varies from
                // one to four characters, so callers must not assume a fixed width.
                case "ALASKA":
                    strCountryCode = //Alaska
                    "1907";
                    break;
                // These three entries sit outside the alphabetical run that follows. The position
                // of a case label has no effect on lookup, because a string switch matches the
                // label exactly wherever it appears. However, C# rejects duplicate labels at
                // compile time, so a new entry must use a spelling not already present.
                case "MONTENEGRO":
                    strCountryCode = //Montenegro
                    "382";
                    break;
                case "MOROCCO":
                    strCountryCode = //Morocco
                    "212";
                    break;
                case "SOUTH SUDAN":
                    strCountryCode = //South Sudan
                    "211";
                    break;
                // From here the labels mostly run alphabetically, which helps a reader find an
                // entry but is not required by the switch.
                case "ALBANIA":
                    strCountryCode = //Albania
                    "355";
                    break;
                case "ALGERIA":
                    strCountryCode = //Algeria
                    "213";
                    break;
                case "ANDORRA":
                    strCountryCode = //Andorra
                    "376";
                    break;
                case "ANGOLA":
                    strCountryCode = //Angola
                    "244";
                    break;
                case "ANGUILLA":
                    strCountryCode = //Anguilla
                    "1264";
                    break;
                case "ANTIGUA":
                    strCountryCode = //Antigua
                    "1268";
                    break;
                case "ARGENTINA":
                    strCountryCode = //Argentina
                    "54";
                    break;
                case "ARMENIA":
                    strCountryCode = //Armenia
                    "374";
                    break;
                case "ARUBA":
                    strCountryCode = //Aruba
                    "297";
                    break;
                case "ASCENSION":
                    strCountryCode = //Ascension Island
                    "247";
                    break;
                case "AUSTRALIA":
                    strCountryCode = //Australia
                    "61";
                    break;
                case "AUSTRIA":
                    strCountryCode = //Austria
                    "43";
                    break;
                // The label is the full "AZERBAIJAN REPUBLIC", so the input "Azerbaijan" on its
                // own matches nothing and returns "".
                case "AZERBAIJAN REPUBLIC":
                    strCountryCode = //Azerbaijan Republic
                    "994";
                    break;
                // "351" is returned both here and for "MADEIRA ISLAND", one of several codes
                // shared by more than one label.
                case "AZORES":
                    strCountryCode = //Azores
                    "351";
                    break;
                case "BAHAMAS":
                    strCountryCode = //Bahamas
                    "1242";
                    break;
                // The label is spelled "BAHARIN". Only input with that exact spelling matches, so
                // "Bahrain" returns "".
                case "BAHARIN":
                    strCountryCode = //Bahrain
                    "973";
                    break;
                case "BANGLADESH":
                    strCountryCode = //Bangladesh
                    "880";
                    break;
                case "BARBADOS":
                    strCountryCode = //Barbados
                    "1246";
                    break;
                case "BELARUS":
                    strCountryCode = //Belarus
                    "375";
                    break;
                case "BELGIUM":
                    strCountryCode = //Belgium
                    "32";
                    break;
                case "BELIZE":
                    strCountryCode = //Belize
                    "501";
                    break;
                case "BENIN":
                    strCountryCode = //Benin
                    "229";
                    break;
                case "BHUTAN":
                    strCountryCode = //Bhutan
                    "975";
                    break;
                case "BOLIVIA":
                    strCountryCode = //Bolivia
                    "591";
                    break;
                // The ampersand is part of the label. "Bosnia and Herzegovina" written with "and"
                // returns "".
                case "BOSNIA & HERZEGOVINA":
                    strCountryCode = //Bosnia & Herzegovina
                    "387";
                    break;
                // The comma and the trailing "REPUBLIC OF" must both be present in the input.
                // "Botswana" alone returns "".
                case "BOTSWANA, REPUBLIC OF":
                    strCountryCode = //Botswana/Bechulanaland
                    "267";
                    break;
                case "BRAZIL":
                    strCountryCode = //Brazil
                    "55";
                    break;
                case "BRUNEI":
                    strCountryCode = //Brunei
                    "673";
                    break;
                case "BULGARIA":
                    strCountryCode = //Bulgaria
                    "359";
                    break;
                // The label spells the name with a double S. "BURKINA FASO" with one S falls
                // through to "".
                case "BURKINA FASSO":
                    strCountryCode = //Burkina Faso (formerly Upper Volta)
                    "226";
                    break;
                case "BURUNDI":
                    strCountryCode = //Burundi
                    "257";
                    break;
                case "CANADA":
                    strCountryCode = //Canada
                    "1";
                    break;
                // The label is singular. "Canary Islands" upper-cases to "CANARY ISLANDS", which
                // does not match.
                case "CANARY ISLAND":
                    strCountryCode = //Canary Islands
                    "34";
                    break;
                case "CAPE VERDE":
                    strCountryCode = //Cape Verde
                    "238";
                    break;
                // The label is singular here too, so the plural "CAYMAN ISLANDS" returns "".
                case "CAYMAN ISLAND":
                    strCountryCode = //Cayman Islands
                    "1345";
                    break;
                case "CENTRAL AFRICAN REPUBLIC":
                    strCountryCode = //Central African Republic
                    "236";
                    break;
                case "CHILE":
                    strCountryCode = //Chile
                    "56";
                    break;
                case "CHINA":
                    strCountryCode = //China
                    "86";
                    break;
                case "CHRISTMAS ISLAND":
                    strCountryCode = //Christmas Island
                    "9";
                    break;
                // "27" is returned for five labels: this one, "SOUTH AFRICA", "TRANSKEI", "VENDA"
                // and "BOPUPATSWANA".
                case "CISKEI":
                    strCountryCode = //Ciskei
                    "27";
                    break;
                // The label joins the two words with no space or parentheses. "COCOS (KEELING)
                // ISLANDS" does not match. The code "672" is also returned for "NORFORK ISLAND".
                case "COCOSKEELING ISLAND":
                    strCountryCode = //Cocos (Keeling) Islands
                    "672";
                    break;
                case "COLOMBIA":
                    strCountryCode = //Colombia
                    "57";
                    break;
                case "COOK ISLAND":
                    strCountryCode = //Cook Islands
                    "682";
                    break;
                case "COSTA RICA":
                    strCountryCode = //Costa Rica
                    "506";
                    break;
                case "CROATIA":
                    strCountryCode = //Croatia
                    "385";
                    break;
                case "CUBA":
                    strCountryCode = //Cuba
                    "53";
                    break;
                case "CYPRUS":
                    strCountryCode = //Cyprus
                    "357";
                    break;
                case "CZECH REPUBLIC":
                    strCountryCode = //Czech Republic(1993 New Country)
                    "420";
                    break;
                case "DIEGO GARCIA":
                    strCountryCode = //Diego Garcia
                    "246";
                    break;
                case "DJIBOUTI":
                    strCountryCode = //Djibouti
                    "253";
                    break;
                // Matching uses this exact spelling, "DOMANICCAN". Four-digit codes beginning with
                // 1, like this one, are distinct strings from Canada's "1".
                case "DOMANICCAN REPUBLIC":
                    strCountryCode = //Dominican Republic
                    "1809";
                    break;
                case "DOMINICA ISLAND":
                    strCountryCode = //Dominica
                    "1767";
                    break;
                case "EAST TIMOR":
                    strCountryCode = //East Timor
                    "670";
                    break;
                case "EGYPT":
                    strCountryCode = //Egypt
                    "20";
                    break;
                case "EL SALVADOR":
                    strCountryCode = //El Salvador
                    "503";
                    break;
                case "EQUATORIAL GUINEA":
                    strCountryCode = //Equatorial Guinea
                    "240";
                    break;
                case "ERITREA":
                    strCountryCode = //Eritrea
                    "291";
                    break;
                case "ESTONIA":
                    strCountryCode = //Estonia
                    "372";
                    break;
                case "ETHIOPIA":
                    strCountryCode = //Ethiopia
                    "251";
                    break;
                // The label is singular and has no qualifier, so the input must be exactly
                // "FALKLAND ISLAND" after trimming.
                case "FALKLAND ISLAND":
                    strCountryCode = //Falkland Islands (Malvinas)
                    "500";
                    break;
                case "FAROE ISLAND":
                    strCountryCode = //Faroe Islands
                    "298";
                    break;
                case "FIJI REPUBLIC":
                    strCountryCode = //Fiji
                    "679";
                    break;
                case "FINLAND":
                    strCountryCode = //Finland
                    "358";
                    break;
                // The label uses the abbreviation "FR". "FRENCH POLYNESIA" in full returns "".
                case "FR POLYNESIA":
                    strCountryCode = //French Polynesia (Tahiti)
                    "689";
                    break;
                case "FRANCE":
                    strCountryCode = //France
                    "33";
                    break;
                case "FRENCH GUIANA":
                    strCountryCode = //French Guiana (Cayenne)
                    "594";
                    break;
                case "GABONESE REPUBLIC":
                    strCountryCode = //Gabonese(Gabon) Republic
                    "241";
                    break;
                case "GAMBIA":
                    strCountryCode = //Gambia
                    "220";
                    break;
                case "GEORGIA":
                    strCountryCode = //Georgia
                    "995";
                    break;
                // The label is spelled "GIBRALTOR", and only that spelling matches.
                case "GIBRALTOR":
                    strCountryCode = //Gibraltar
                    "350";
                    break;
                case "GREENLAND":
                    strCountryCode = //Greenland
                    "299";
                    break;
                // The label is spelled "GUADELOPE". "GUADELOUPE" returns "".
                case "GUADELOPE":
                    strCountryCode = //Guadaloupe
                    "590";
                    break;
                case "GUATEMALA":
                    strCountryCode = //Guatemala
                    "502";
                    break;
                case "GUINEA BISSAU":
                    strCountryCode = //Guinea, Bissau
                    "245";
                    break;
                case "GUINEA REPUBLIC":
                    strCountryCode = //Guinea
                    "224";
                    break;
                case "GUYANA REPUBLIC":
                    strCountryCode = //Guyana (British Guiana)
                    "592";
                    break;
                case "HAITI REPUBLIC":
                    strCountryCode = //Haiti
                    "509";
                    break;
                // Four-digit code, like Alaska's, kept as a separate entry from the one for the
                // United States.
                case "HAWAII":
                    strCountryCode = //Hawaii
                    "1808";
                    break;
                case "HUNGARY":
                    strCountryCode = //Hungary
                    "36";
                    break;
                case "ICELAND":
                    strCountryCode = //Iceland
                    "354";
                    break;
                case "INDIA":
                    strCountryCode = //India
                    "91";
                    break;
                case "INDONESIA":
                    strCountryCode = //Indonesia
                    "62";
                    break;
                case "IRAN":
                    strCountryCode = //Iran
                    "98";
                    break;
                case "IRAQ":
                    strCountryCode = //Iraq
                    "964";
                    break;
                case "IRELAND":
                    strCountryCode = //Ireland (Eire)
                    "353";
                    break;
                case "ISRAEL":
                    strCountryCode = //Israel
                    "972";
                    break;
                case "ITALY":
                    strCountryCode = //Italy
                    "39";
                    break;
                // The label includes the parenthesized text, the space after the apostrophe and
                // the spelling "IVORIE". Input must reproduce all of these, so "IVORY COAST" alone
                // returns "".
                case "IVORY COAST (COTE D' IVORIE)":
                    strCountryCode = //Ivory Coast, Cote D'ivoire
                    "225";
                    break;
                case "JAMAICA":
                    strCountryCode = //Jamaica
                    "1876";
                    break;
                case "JAPAN":
                    strCountryCode = //Japan
                    "81";
                    break;
                case "JORDAN":
                    strCountryCode = //Jordan
                    "962";
                    break;
                // The parenthesized alternative is part of the label. "CAMBODIA" or "KAMPUCHEA" on
                // its own returns "".
                case "KAMPUCHEA (CAMBODIA)":
                    strCountryCode = //Kampuchea (Cambodia)
                    "855";
                    break;
                // "7" is returned both here and for "RUSSIA".
                case "KAZAKISTAN":
                    strCountryCode = //Kazakistan
                    "7";
                    break;
                case "KENYA":
                    strCountryCode = //Kenya
                    "254";
                    break;
                case "KIRGHISTAN":
                    strCountryCode = //Kirghistan
                    "996";
                    break;
                case "KIRIBATI":
                    strCountryCode = //Kiribati
                    "686";
                    break;
                case "KUWAIT":
                    strCountryCode = //Kuwait
                    "965";
                    break;
                case "LAOS":
                    strCountryCode = //Laos
                    "856";
                    break;
                case "LATVIA":
                    strCountryCode = //Latvia
                    "371";
                    break;
                case "LEBANON":
                    strCountryCode = //Lebanon
                    "961";
                    break;
                case "LESOTHO":
                    strCountryCode = //Lesotho
                    "266";
                    break;
                case "LIBERIA":
                    strCountryCode = //Liberia
                    "231";
                    break;
                case "LIBYA":
                    strCountryCode = //Libya
                    "218";
                    break;
                case "LIECHTENSTEIN":
                    strCountryCode = //Liechtenstein
                    "423";
                    break;
                // The label is spelled "LITHVANIA". "LITHUANIA" returns "".
                case "LITHVANIA":
                    strCountryCode = //Lithuania
                    "370";
                    break;
                case "MACEDONIA":
                    strCountryCode = //Macedonia
                    "389";
                    break;
                // Returns the same "351" as "AZORES", so these two inputs cannot be told apart
                // from the result.
                case "MADEIRA ISLAND":
                    strCountryCode = //Madera
                    "351";
                    break;
                // "256" is also returned for "UGANDA" near the end of the switch.
                case "MALAWI":
                    strCountryCode = //Malawi
                    "256";
                    break;
                case "MALAYSIA":
                    strCountryCode = //Malaysia
                    "60";
                    break;
                case "MALDIVES":
                    strCountryCode = //Maldives
                    "960";
                    break;
                case "MALI":
                    strCountryCode = //Mali
                    "223";
                    break;
                case "MALTA":
                    strCountryCode = //Malta
                    "356";
                    break;
                // The label is spelled "MANGOLIA". "MONGOLIA" falls through to "".
                case "MANGOLIA":
                    strCountryCode = //Mangolia
                    "976";
                    break;
                case "MARIANA ISLAND":
                    strCountryCode = //Mariana Islands
                    "1670";
                    break;
                case "MARSHALL ISLAND":
                    strCountryCode = //Marshall Islands
                    "692";
                    break;
                case "MARTINIQUE":
                    strCountryCode = //Martinique
                    "596";
                    break;
                case "MAURITANIA":
                    strCountryCode = //Mauritania
                    "222";
                    break;
                case "MAURITIUS":
                    strCountryCode = //Mauritius
                    "230";
                    break;
                // "269" is also returned for "COMOROS".
                case "MAYOTTE":
                    strCountryCode = //Mayotte
                    "269";
                    break;
                case "MEXICO":
                    strCountryCode = //Mexico
                    "52";
                    break;
                case "MICRONESIA":
                    strCountryCode = //Micronesia
                    "691";
                    break;
                case "MONTSERRAT":
                    strCountryCode = //Montserrat
                    "1664";
                    break;
                case "MOZAMBIQUE":
                    strCountryCode = //Mozambique
                    "258";
                    break;
                case "NAMIBIA":
                    strCountryCode = //Namibia
                    "264";
                    break;
                case "NEPAL":
                    strCountryCode = //Nepal
                    "977";
                    break;
                case "NETHERLANDS":
                    strCountryCode = //Netherlands
                    "31";
                    break;
                // Exact matching keeps this separate from "NETHERLANDS". The longer input does not
                // match the shorter label, and the reverse does not happen either. The label is
                // spelled "ANTHILLES".
                case "NETHERLANDS ANTHILLES":
                    strCountryCode = //Netherlands Antilles
                    "599";
                    break;
                case "NEW CALEDONIA":
                    strCountryCode = //New Caledonia
                    "687";
                    break;
                case "NEW ZEALAND":
                    strCountryCode = //New Zealand
                    "64";
                    break;
                case "NICARAGUA":
                    strCountryCode = //Nicaragua
                    "505";
                    break;
                // "NIGER" and "NIGERIA" are separate exact labels, so neither input can pick up
                // the other's code.
                case "NIGER":
                    strCountryCode = //Niger
                    "227";
                    break;
                case "NIGERIA":
                    strCountryCode = //Nigeria
                    "234";
                    break;
                case "NIUE ISLAND":
                    strCountryCode = //Niue
                    "683";
                    break;
                // The label is spelled "NORFORK". It shares "672" with "COCOSKEELING ISLAND".
                case "NORFORK ISLAND":
                    strCountryCode = //Norfolk Island
                    "672";
                    break;
                case "NORTH KOREA":
                    strCountryCode = //North Korea
                    "850";
                    break;
                case "PAKISTAN":
                    strCountryCode = //Pakistan
                    "92";
                    break;
                case "PALAU":
                    strCountryCode = //Palau
                    "680";
                    break;
                case "PALESTINE":
                    strCountryCode = //Palestine
                    "970";
                    break;
                case "PANAMA":
                    strCountryCode = //Panama
                    "507";
                    break;
                case "PAPUA NEW GUINEA":
                    strCountryCode = //Papua, New Guinea
                    "675";
                    break;
                case "PARAGUAY":
                    strCountryCode = //Paraguay
                    "595";
                    break;
                case "PERU":
                    strCountryCode = //Peru
                    "51";
                    break;
                case "PHILIPPINES":
                    strCountryCode = //Philippines
                    "63";
                    break;
                case "POLAND":
                    strCountryCode = //Poland
                    "48";
                    break;
                case "PORTUGAL":
                    strCountryCode = //Portugal
                    "14";
                    break;
                case "PUERTO RICO":
                    strCountryCode = //Puerto Rico
                    "1787";
                    break;
                case "QATAR":
                    strCountryCode = //Qatar
                    "974";
                    break;
                case "REUNION":
                    strCountryCode = //Reunion Island
                    "262";
                    break;
                // Returns the same "230" as "MAURITIUS".
                case "RODRIGUES ISLAND":
                    strCountryCode = //Rodrigues Island
                    "230";
                    break;
                case "ROMANIA":
                    strCountryCode = //Romania
                    "40";
                    break;
                case "RUSSIA":
                    strCountryCode = //Russia
                    "7";
                    break;
                case "RWANDESE REPUBLIC":
                    strCountryCode = //Rwandese Republic (Rwanda)
                    "250";
                    break;
                // The word order is reversed relative to the usual name: input must be "SAMOA
                // AMERICAN", not "AMERICAN SAMOA". The same holds for "SAMOA WESTERN" below.
                case "SAMOA AMERICAN":
                    strCountryCode = //Samoa, American (Tutuila)
                    "684";
                    break;
                case "SAMOA WESTERN":
                    strCountryCode = //Samoa, Western
                    "685";
                    break;
                case "SAN MARINO":
                    strCountryCode = //San Marino
                    "378";
                    break;
                case "SAUDI ARABIA":
                    strCountryCode = //Saudi Arabia
                    "966";
                    break;
                case "SENEGAL":
                    strCountryCode = //Senegal
                    "221";
                    break;
                case "SEYCHELLES":
                    strCountryCode = //Seychelles
                    "248";
                    break;
                // The label has no space, so "SIERRA LEONE" returns "".
                case "SIERRALEONE":
                    strCountryCode = //Sierra Leone
                    "232";
                    break;
                case "SINGAPORE":
                    strCountryCode = //Singapore
                    "65";
                    break;
                case "SLOVAK REPUBLIC":
                    strCountryCode = //Slovak Republic
                    "421";
                    break;
                case "SLOVENIA":
                    strCountryCode = //Slovenia
                    "386";
                    break;
                case "SOLOMAN ISLAND":
                    strCountryCode = //Solomon Islands
                    "677";
                    break;
                case "SOMALIA DEMOCRATIC REPUBLIC":
                    strCountryCode = //Somalia
                    "252";
                    break;
                case "SOUTH AFRICA":
                    strCountryCode = //South Africa
                    "27";
                    break;
                case "SOUTH KOREA":
                    strCountryCode = //South Korea
                    "82";
                    break;
                case "SPAIN":
                    strCountryCode = //Spain
                    "35";
                    break;
                // The label has no space, so "SRI LANKA" returns "".
                case "SRILANKA":
                    strCountryCode = //Sri Lanka
                    "94";
                    break;
                // This label has no space after "ST.", while the two that follow have one. Input
                // must copy each label's own punctuation, so "ST. HELENA" returns "".
                case "ST.HELENA":
                    strCountryCode = //St. Helena
                    "290";
                    break;
                // The slash and the spelling "NAVIS" are part of the label and must appear in the
                // input.
                case "ST. KITTS/NAVIS ISLAND":
                    strCountryCode = //St. Kitts-Nevis
                    "1869";
                    break;
                case "ST.LUCIA":
                    strCountryCode = //St. Lucia
                    "1758";
                    break;
                case "ST. PIERRE & MIQUELIOM":
                    strCountryCode = //St. Pierre & Miquelion
                    "508";
                    break;
                case "ST. TOME & PRINCEP":
                    strCountryCode = //Sao Tome & Principe
                    "239";
                    break;
                // The label ends in "GRENADIAN". "ST. VINCENT & THE GRENADINES" returns "".
                case "ST. VINCENT & THE GRENADIAN":
                    strCountryCode = //St. Vincent And The Grenadines
                    "1784";
                    break;
                case "SUDAN":
                    strCountryCode = //Sudan
                    "249";
                    break;
                case "SURINAM":
                    strCountryCode = //Surinam (Dutch Guiana)
                    "597";
                    break;
                case "SWAZILAND":
                    strCountryCode = //Swaziland
                    "268";
                    break;
                case "SWITZERLAND":
                    strCountryCode = //Switzerland
                    "41";
                    break;
                case "SYRIA":
                    strCountryCode = //Syria
                    "963";
                    break;
                case "TAIWAN":
                    strCountryCode = //Taiwan
                    "886";
                    break;
                case "TANZANIA":
                    strCountryCode = //Tansan
                    "255";
                    break;
                // The label is spelled "TAZAKISTAN", and only that spelling matches.
                case "TAZAKISTAN":
                    strCountryCode = //Tazakistan
                    "992";
                    break;
                case "THAILAND":
                    strCountryCode = //Thailand
                    "66";
                    break;
                case "TOGOLESE REPUBLIC":
                    strCountryCode = //Togolese Republic
                    "228";
                    break;
                case "TOKELAU ISLAND":
                    strCountryCode = //Tokelau
                    "690";
                    break;
                // One of the five labels that return "27".
                case "TRANSKEI":
                    strCountryCode = //Transkel
                    "27";
                    break;
                case "TRINIDAD & TOBAGO":
                    strCountryCode = //Trinidad & Tobago
                    "1868";
                    break;
                case "TUNISIA":
                    strCountryCode = //Tunisia
                    "216";
                    break;
                case "TURKEY":
                    strCountryCode = //Turkey
                    "90";
                    break;
                case "TURKMENISTAN":
                    strCountryCode = //Turkmenistan
                    "993";
                    break;
                case "TURKS & CAICOS ISLANDS":
                    strCountryCode = //Turks And Caicos Islands
                    "1649";
                    break;
                case "TUVALU":
                    strCountryCode = //Tuvalu
                    "688";
                    break;
                case "UNITED ARAB EMIRATES":
                    strCountryCode = //United Arab Emirates
                    "971";
                    break;
                case "UNITED KINGDOM":
                    strCountryCode = //United Kingdom
                    "44";
                    break;
                case "UKRAINE":
                    strCountryCode = //Ukraine
                    "380";
                    break;
                // The leading zero is kept only because the value is a string. Converting it to an
                // integer gives 2, the same number as the "UNITED STATES" result.
                case "USA":
                    strCountryCode = //United States
                    "02";
                    break;
                case "UZBEKISTAN":
                    strCountryCode = //Uzbekistan
                    "998";
                    break;
                // The label is spelled "VANAUTU". "VANUATU" returns "".
                case "VANAUTU":
                    strCountryCode = //Vanuatu
                    "678";
                    break;
                // Returns "39", the same value as "ITALY".
                case "VATICAN CITY":
                    strCountryCode = //Vatican City
                    "39";
                    break;
                case "VENDA":
                    strCountryCode = //Venda
                    "27";
                    break;
                case "VENEZUELA":
                    strCountryCode = //Venezuela
                    "58";
                    break;
                case "VIETNAM":
                    strCountryCode = //Vietnam
                    "84";
                    break;
                // The parenthesized suffixes "(BRI)" and "(USA)" are what tell these two labels
                // apart. Input without a suffix matches neither.
                case "VIRGIN ISLAND (BRI)":
                    strCountryCode = //Virgin Islands (British)
                    "1284";
                    break;
                case "VIRGIN ISLAND (USA)":
                    strCountryCode = //Virgin Islands (U.S.)
                    "1340";
                    break;
                case "WALLIS & FUTUNA ISLAND":
                    strCountryCode = //Wallis & Futuna
                    "681";
                    break;
                case "YUGOSLAVIA":
                    strCountryCode = //Yugoslavia
                    "381";
                    break;
                case "ZAIRE":
                    strCountryCode = //Zaire
                    "243";
                    break;
                case "ZAMBIA":
                    strCountryCode = //Zambia
                    "260";
                    break;
                case "ZIMBABWE":
                    strCountryCode = //Zimbabwe
                    "263";
                    break;
                // The entries from here on sit outside the alphabetical run. As with the entries
                // near the top, the position of a case label does not change which code is
                // returned.
                case "BERMUDA":
                    strCountryCode = //Bermuda
                    "1441";
                    break;
                // Another of the labels that return "27".
                case "BOPUPATSWANA":
                    strCountryCode = //Bopupatswana
                    "27";
                    break;
                case "CAMEROON":
                    strCountryCode = //Cameroon
                    "237";
                    break;
                case "CHAD":
                    strCountryCode = //Chad
                    "235";
                    break;
                // Returns the same "269" as "MAYOTTE".
                case "COMOROS":
                    strCountryCode = //Comoros
                    "269";
                    break;
                case "CONGO":
                    strCountryCode = //Congo
                    "242";
                    break;
                case "DENMARK":
                    strCountryCode = //Denmark
                    "45";
                    break;
                case "ECUADOR":
                    strCountryCode = //Ecuador
                    "593";
                    break;
                case "GERMANY":
                    strCountryCode = //Germany (Federal Republic Of)
                    "49";
                    break;
                case "GHANA":
                    strCountryCode = //Ghana
                    "233";
                    break;
                case "GREECE":
                    strCountryCode = //Greece
                    "30";
                    break;
                // The label is spelled "GRENEDA". "GRENADA" returns "".
                case "GRENEDA":
                    strCountryCode = //Grenada
                    "1473";
                    break;
                case "GUAM":
                    strCountryCode = //Guam
                    "1671";
                    break;
                case "HONDURAS":
                    strCountryCode = //Honduras
                    "504";
                    break;
                // The label has no space, so "HONG KONG" returns "".
                case "HONGKONG":
                    strCountryCode = //Hong Kong
                    "852";
                    break;
                // The label is spelled "LUXUMBURG". "LUXEMBOURG" returns "".
                case "LUXUMBURG":
                    strCountryCode = //Luxembourg
                    "352";
                    break;
                case "MACAO":
                    strCountryCode = //Macao
                    "853";
                    break;
                case "MADAGASCAR":
                    strCountryCode = //Madagascar
                    "261";
                    break;
                case "MOLDOVA":
                    strCountryCode = //Moldova
                    "373";
                    break;
                case "MONACO":
                    strCountryCode = //Monaco
                    "377";
                    break;
                case "MYANMAR":
                    strCountryCode = //Myanmar
                    "95";
                    break;
                case "NAURU":
                    strCountryCode = //Nauru
                    "674";
                    break;
                case "NORWAY":
                    strCountryCode = //Norway
                    "47";
                    break;
                case "OMAN":
                    strCountryCode = //Oman
                    "968";
                    break;
                case "SWEDEN":
                    strCountryCode = //Sweden
                    "46";
                    break;
                case "TONGA":
                    strCountryCode = //Tonga
                    "676";
                    break;
                // Returns the same "256" as "MALAWI".
                case "UGANDA":
                    strCountryCode = //Uganda
                    "256";
                    break;
                case "URUGUAY":
                    strCountryCode = //Uruguay
                    "598";
                    break;
                case "YEMEN":
                    strCountryCode = //Yemen
                    "967";
                    break;
                // The parenthesized text, written with no space before "(", is part of the label.
                // "NOT APPLICABLE" alone therefore gets "" instead of "9998".
                case "NOT APPLICABLE(NOT RESIDENT IN ANY COUNTRY)":
                    strCountryCode = //Not Applicable
                    "9998";
                    break;
                // Both spellings share one body and both yield "9999". An explicit "other" is
                // reported with this code, while an unknown name gets "".
                case "OTHER":
                case "OTHERS":
                    strCountryCode = //Others
                    "9999";
                    break;
                // Any input matching no label, including null, empty or all-space input, ends here
                // with "". Callers can test for an empty result to detect an unrecognized name.
                // Null is never returned.
                default:
                    strCountryCode = "";
                    break;
            }

            // The value assigned in the switch becomes the single return value, so there is one
            // exit point for every input.
            functionReturnValue = strCountryCode;
            return functionReturnValue;
        }
    }
}
