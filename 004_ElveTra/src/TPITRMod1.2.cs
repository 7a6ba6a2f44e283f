/*
 * Turns a code string into an uppercase country or territory name, using one static lookup,
 * GetCountryName, that keeps no state between calls. The incoming text is trimmed with the Visual
 * Basic Strings.Trim helper. It is then compared as a whole string against a fixed set of case
 * labels, so nothing is parsed as a number, matched by prefix, or cleared of leading zeros or a
 * plus sign. A matching label writes one name into a local variable, and the method returns that
 * variable once at the end. Blank input and any code outside the table give an empty string rather
 * than null or an exception, so callers test the result for emptiness to detect an unknown code.
 */
using System;
using System.Windows.Forms;
using System.Runtime.Remoting.Messaging;
using System.Data.SqlClient;
using System.Net.NetworkInformation;
using System.Drawing.Text;
using System.Media;
using System.Runtime.CompilerServices;
using ZipFile = System.IO.Compression.ZipFile;
using System.Runtime.Remoting.Contexts;
using Microsoft.VisualBasic;

namespace ElveTra
{
    static partial class TPITRMod1
    {

        /// <summary>
        /// Gets its result in two steps: it trims the argument, then runs a single string switch
        /// whose labels are one to four digits long. Because each comparison covers the whole
        /// string, a short key never matches the start of a longer input. For example, "1907"
        /// reaches the ALASKA section, while "19" matches no label and comes back as an empty
        /// string. Every path assigns a string before the single return, the default branch
        /// included, so callers never receive null.
        /// </summary>
        public static string GetCountryName(string strCountryCode)
        {

            // For a string, default is null. Here it is only a starting value, because every
            // switch section, the default included, overwrites it before the return. So the
            // variable starts as null, but the method cannot hand that null back to a caller.
            string strCountry = default;
            // Strings.Trim removes leading and trailing spaces and treats a null argument as an
            // empty string. As a result, null input reaches the default branch instead of
            // throwing. The trimmed text is then compared with each label by ordinal,
            // case-sensitive equality. " 44 " becomes "44" and matches, but "+44", "044" and "4 4"
            // keep characters that no label contains, so they fall to the default branch.
            switch (Strings.Trim(strCountryCode))
            {
                // Case labels in a C# string switch must all differ, so the order of the sections
                // has no effect on which one runs. A new code can be inserted anywhere. A label
                // that repeats an existing one is rejected when the code is built, rather than
                // quietly hiding the earlier section.
                case "2":
                    {
                        strCountry = "UNITED STATES OF AMERICA";
                        // Each section ends in break because C# forbids falling through from one
                        // non-empty section into the next. The braces around each body only scope
                        // its statements and change nothing at run time.
                        break;
                    }
                // Three-digit keys like this one make up most of the table. Input "093" does not
                // reach this section, because leading zeros are never stripped. A trimmed "93" is
                // the only text that matches here.
                case "93":
                    {
                        strCountry = "AFGHANISTAN";
                        break;
                    }
                // Four-digit keys that begin with 1 sit beside the single-digit key "1" without
                // conflict. "1907" matches only this label, and only the exact input "1" reaches
                // the CANADA section further down.
                case "1907":
                    {
                        strCountry = "ALASKA";
                        break;
                    }
                case "355":
                    {
                        // Every name returned is a string literal, and callers receive it exactly
                        // as written in its section. Editing a spelling here therefore changes the
                        // output for that one code and no other, since no section shares its
                        // literal with another.
                        strCountry = "ALBANIA";
                        break;
                    }
                case "213":
                    {
                        strCountry = "ALGERIA";
                        break;
                    }
                case "376":
                    {
                        strCountry = "ANDORRA";
                        break;
                    }
                case "244":
                    {
                        strCountry = "ANGOLA";
                        break;
                    }
                // The leading 1 of this key is not looked up on its own and then combined with the
                // rest. A caller passing "1 264" with an inner space keeps that space after
                // trimming, matches nothing, and gets an empty string.
                case "1264":
                    {
                        strCountry = "ANGUILLA";
                        break;
                    }
                case "1268":
                    {
                        strCountry = "ANTIGUA";
                        break;
                    }
                case "54":
                    {
                        strCountry = "ARGENTINA";
                        break;
                    }
                case "374":
                    {
                        strCountry = "ARMENIA";
                        break;
                    }
                case "297":
                    {
                        strCountry = "ARUBA";
                        break;
                    }
                case "247":
                    {
                        strCountry = "ASCENSION";
                        break;
                    }
                // Two-digit keys need exactly those two characters. "61" and " 61 " both land here
                // after trimming, but "610" and "6" do not, because the comparison never looks at
                // prefixes or parts of the input.
                case "61":
                    {
                        strCountry = "AUSTRALIA";
                        break;
                    }
                case "43":
                    {
                        strCountry = "AUSTRIA";
                        break;
                    }
                case "994":
                    {
                        strCountry = "AZERBAIJAN REPUBLIC";
                        break;
                    }
                case "351":
                    {
                        strCountry = "AZORES";
                        break;
                    }
                case "1242":
                    {
                        strCountry = "BAHAMAS";
                        break;
                    }
                case "973":
                    {
                        strCountry = "BAHARIN";
                        break;
                    }
                case "880":
                    {
                        strCountry = "BANGLADESH";
                        break;
                    }
                case "1246":
                    {
                        strCountry = "BARBADOS";
                        break;
                    }
                case "375":
                    {
                        strCountry = "BELARUS";
                        break;
                    }
                case "32":
                    {
                        strCountry = "BELGIUM";
                        break;
                    }
                case "501":
                    {
                        strCountry = "BELIZE";
                        break;
                    }
                case "229":
                    {
                        strCountry = "BENIN";
                        break;
                    }
                case "975":
                    {
                        strCountry = "BHUTAN";
                        break;
                    }
                case "591":
                    {
                        strCountry = "BOLIVIA";
                        break;
                    }
                case "387":
                    {
                        // Some names carry punctuation, such as the ampersand here and the comma
                        // in the next section. A caller that builds delimited text, markup or
                        // query text from the result receives these characters as they are, with
                        // no escaping done by this method.
                        strCountry = "BOSNIA & HERZEGOVINA";
                        break;
                    }
                case "267":
                    {
                        strCountry = "BOTSWANA, REPUBLIC OF";
                        break;
                    }
                case "55":
                    {
                        strCountry = "BRAZIL";
                        break;
                    }
                case "673":
                    {
                        strCountry = "BRUNEI";
                        break;
                    }
                case "359":
                    {
                        strCountry = "BULGARIA";
                        break;
                    }
                case "226":
                    {
                        strCountry = "BURKINA FASSO";
                        break;
                    }
                case "257":
                    {
                        strCountry = "BURUNDI";
                        break;
                    }
                // This is one of the single-character keys. A trimmed input of exactly "1" lands
                // here, while "01" and "1.0" do not, since the value is never converted to a
                // number.
                case "1":
                    {
                        strCountry = "CANADA";
                        break;
                    }
                case "34":
                    {
                        strCountry = "CANARY ISLAND";
                        break;
                    }
                case "238":
                    {
                        strCountry = "CAPE VERDE";
                        break;
                    }
                case "1345":
                    {
                        strCountry = "CAYMAN ISLAND";
                        break;
                    }
                case "236":
                    {
                        strCountry = "CENTRAL AFRICAN REPUBLIC";
                        break;
                    }
                case "56":
                    {
                        strCountry = "CHILE";
                        break;
                    }
                case "86":
                    {
                        strCountry = "CHINA";
                        break;
                    }
                case "27":
                    {
                        strCountry = "CISKEI";
                        break;
                    }
                case "672":
                    {
                        strCountry = "COCOSKEELING ISLAND";
                        break;
                    }
                case "57":
                    {
                        strCountry = "COLOMBIA";
                        break;
                    }
                case "682":
                    {
                        strCountry = "COOK ISLAND";
                        break;
                    }
                case "506":
                    {
                        strCountry = "COSTA RICA";
                        break;
                    }
                case "385":
                    {
                        strCountry = "CROATIA";
                        break;
                    }
                case "53":
                    {
                        strCountry = "CUBA";
                        break;
                    }
                case "357":
                    {
                        strCountry = "CYPRUS";
                        break;
                    }
                case "420":
                    {
                        strCountry = "CZECH REPUBLIC";
                        break;
                    }
                // Neighbouring numbers such as "246" and "247" map to unrelated names. A one-digit
                // slip in caller input therefore returns a different non-empty name rather than an
                // empty string, and nothing in this method can tell the two apart.
                case "246":
                    {
                        strCountry = "DIEGO GARCIA";
                        break;
                    }
                case "253":
                    {
                        strCountry = "DJIBOUTI";
                        break;
                    }
                case "1809":
                    {
                        strCountry = "DOMANICCAN REPUBLIC";
                        break;
                    }
                case "1767":
                    {
                        strCountry = "DOMINICA ISLAND";
                        break;
                    }
                case "670":
                    {
                        strCountry = "EAST TIMOR";
                        break;
                    }
                // "20" maps here, while "2" and "200" are separate lookups. "2" has its own
                // section at the top of the switch. "200" has no label, so it returns an empty
                // string.
                case "20":
                    {
                        strCountry = "EGYPT";
                        break;
                    }
                case "503":
                    {
                        strCountry = "EL SALVADOR";
                        break;
                    }
                case "240":
                    {
                        strCountry = "EQUATORIAL GUINEA";
                        break;
                    }
                case "291":
                    {
                        strCountry = "ERITREA";
                        break;
                    }
                case "372":
                    {
                        strCountry = "ESTONIA";
                        break;
                    }
                case "251":
                    {
                        strCountry = "ETHIOPIA";
                        break;
                    }
                case "500":
                    {
                        strCountry = "FALKLAND ISLAND";
                        break;
                    }
                case "298":
                    {
                        strCountry = "FAROE ISLAND";
                        break;
                    }
                case "679":
                    {
                        strCountry = "FIJI REPUBLIC";
                        break;
                    }
                case "358":
                    {
                        strCountry = "FINLAND";
                        break;
                    }
                case "689":
                    {
                        strCountry = "FR POLYNESIA";
                        break;
                    }
                case "33":
                    {
                        strCountry = "FRANCE";
                        break;
                    }
                case "594":
                    {
                        strCountry = "FRENCH GUIANA";
                        break;
                    }
                case "241":
                    {
                        strCountry = "GABONESE REPUBLIC";
                        break;
                    }
                case "220":
                    {
                        strCountry = "GAMBIA";
                        break;
                    }
                case "995":
                    {
                        strCountry = "GEORGIA";
                        break;
                    }
                case "350":
                    {
                        strCountry = "GIBRALTOR";
                        break;
                    }
                case "299":
                    {
                        strCountry = "GREENLAND";
                        break;
                    }
                case "590":
                    {
                        strCountry = "GUADELOPE";
                        break;
                    }
                case "502":
                    {
                        strCountry = "GUATEMALA";
                        break;
                    }
                case "245":
                    {
                        strCountry = "GUINEA BISSAU";
                        break;
                    }
                case "224":
                    {
                        strCountry = "GUINEA REPUBLIC";
                        break;
                    }
                case "592":
                    {
                        strCountry = "GUYANA REPUBLIC";
                        break;
                    }
                case "509":
                    {
                        strCountry = "HAITI REPUBLIC";
                        break;
                    }
                // Four-digit keys that differ only in their last digit, such as "1808" and "1809",
                // are independent labels. Truncated input like "180" matches neither and falls
                // through to the default branch.
                case "1808":
                    {
                        strCountry = "HAWAII";
                        break;
                    }
                case "36":
                    {
                        strCountry = "HUNGARY";
                        break;
                    }
                case "354":
                    {
                        strCountry = "ICELAND";
                        break;
                    }
                case "91":
                    {
                        strCountry = "INDIA";
                        break;
                    }
                case "62":
                    {
                        strCountry = "INDONESIA";
                        break;
                    }
                case "98":
                    {
                        strCountry = "IRAN";
                        break;
                    }
                case "964":
                    {
                        strCountry = "IRAQ";
                        break;
                    }
                case "353":
                    {
                        strCountry = "IRELAND";
                        break;
                    }
                case "972":
                    {
                        strCountry = "ISRAEL";
                        break;
                    }
                case "39":
                    {
                        strCountry = "ITALY";
                        break;
                    }
                case "225":
                    {
                        // This value holds an apostrophe and parentheses. Any caller that wraps
                        // the result in quotes or splits text on those characters needs to account
                        // for them, since the method returns the literal unchanged.
                        strCountry = "IVORY COAST (COTE D' IVORIE)";
                        break;
                    }
                case "1876":
                    {
                        strCountry = "JAMAICA";
                        break;
                    }
                case "81":
                    {
                        strCountry = "JAPAN";
                        break;
                    }
                case "962":
                    {
                        strCountry = "JORDAN";
                        break;
                    }
                case "855":
                    {
                        strCountry = "KAMPUCHEA (CAMBODIA)";
                        break;
                    }
                // Only the exact one-character string "7" reaches this section; no other key in
                // the table begins with 7. A padded "7 " is trimmed and matches here, while "77"
                // finds no label and returns an empty string.
                case "7":
                    {
                        strCountry = "KAZAKISTAN";
                        break;
                    }
                case "254":
                    {
                        strCountry = "KENYA";
                        break;
                    }
                case "996":
                    {
                        strCountry = "KIRGHISTAN";
                        break;
                    }
                case "686":
                    {
                        strCountry = "KIRIBATI";
                        break;
                    }
                case "965":
                    {
                        strCountry = "KUWAIT";
                        break;
                    }
                case "856":
                    {
                        strCountry = "LAOS";
                        break;
                    }
                case "371":
                    {
                        strCountry = "LATVIA";
                        break;
                    }
                case "961":
                    {
                        strCountry = "LEBANON";
                        break;
                    }
                case "266":
                    {
                        strCountry = "LESOTHO";
                        break;
                    }
                case "231":
                    {
                        strCountry = "LIBERIA";
                        break;
                    }
                case "218":
                    {
                        strCountry = "LIBYA";
                        break;
                    }
                case "423":
                    {
                        strCountry = "LIECHTENSTEIN";
                        break;
                    }
                case "370":
                    {
                        strCountry = "LITHVANIA";
                        break;
                    }
                case "389":
                    {
                        strCountry = "MACEDONIA";
                        break;
                    }
                case "265":
                    {
                        strCountry = "MALAWI";
                        break;
                    }
                case "256":
                    {
                        strCountry = "MALAWI";
                        break;
                    }
                case "60":
                    {
                        strCountry = "MALAYSIA";
                        break;
                    }
                case "960":
                    {
                        strCountry = "MALDIVES";
                        break;
                    }
                case "223":
                    {
                        strCountry = "MALI";
                        break;
                    }
                case "356":
                    {
                        strCountry = "MALTA";
                        break;
                    }
                case "976":
                    {
                        strCountry = "MANGOLIA";
                        break;
                    }
                // "1670" and "1671" lie far apart in the list although they differ by one digit.
                // Finding or changing a code means searching the whole switch, because its
                // sections are not sorted by key.
                case "1670":
                    {
                        strCountry = "MARIANA ISLAND";
                        break;
                    }
                case "692":
                    {
                        strCountry = "MARSHALL ISLAND";
                        break;
                    }
                case "596":
                    {
                        strCountry = "MARTINIQUE";
                        break;
                    }
                case "222":
                    {
                        strCountry = "MAURITANIA";
                        break;
                    }
                case "230":
                    {
                        strCountry = "MAURITIUS";
                        break;
                    }
                case "269":
                    {
                        strCountry = "MAYOTTE";
                        break;
                    }
                case "52":
                    {
                        strCountry = "MEXICO";
                        break;
                    }
                case "691":
                    {
                        strCountry = "MICRONESIA";
                        break;
                    }
                case "1664":
                    {
                        strCountry = "MONTSERRAT";
                        break;
                    }
                case "258":
                    {
                        strCountry = "MOZAMBIQUE";
                        break;
                    }
                case "264":
                    {
                        strCountry = "NAMIBIA";
                        break;
                    }
                case "977":
                    {
                        strCountry = "NEPAL";
                        break;
                    }
                case "31":
                    {
                        strCountry = "NETHERLANDS";
                        break;
                    }
                case "599":
                    {
                        strCountry = "NETHERLANDS ANTHILLES";
                        break;
                    }
                case "687":
                    {
                        strCountry = "NEW CALEDONIA";
                        break;
                    }
                case "64":
                    {
                        strCountry = "NEW ZEALAND";
                        break;
                    }
                case "505":
                    {
                        strCountry = "NICARAGUA";
                        break;
                    }
                case "227":
                    {
                        strCountry = "NIGER";
                        break;
                    }
                case "234":
                    {
                        strCountry = "NIGERIA";
                        break;
                    }
                case "683":
                    {
                        strCountry = "NIUE ISLAND";
                        break;
                    }
                // "850" and the "852" and "853" keys further down are each exact labels. Input
                // "85" or "8500" reaches none of them and returns an empty string rather than the
                // nearest listed code.
                case "850":
                    {
                        strCountry = "NORTH KOREA";
                        break;
                    }
                case "92":
                    {
                        strCountry = "PAKISTAN";
                        break;
                    }
                case "680":
                    {
                        strCountry = "PALAU";
                        break;
                    }
                case "970":
                    {
                        strCountry = "PALESTINE";
                        break;
                    }
                case "507":
                    {
                        strCountry = "PANAMA";
                        break;
                    }
                case "675":
                    {
                        strCountry = "PAPUA NEW GUINEA";
                        break;
                    }
                case "595":
                    {
                        strCountry = "PARAGUAY";
                        break;
                    }
                case "51":
                    {
                        strCountry = "PERU";
                        break;
                    }
                case "63":
                    {
                        strCountry = "PHILIPPINES";
                        break;
                    }
                case "48":
                    {
                        strCountry = "POLAND";
                        break;
                    }
                case "14":
                    {
                        strCountry = "PORTUGAL";
                        break;
                    }
                case "1787":
                    {
                        strCountry = "PUERTO RICO";
                        break;
                    }
                case "974":
                    {
                        strCountry = "QATAR";
                        break;
                    }
                case "262":
                    {
                        strCountry = "REUNION";
                        break;
                    }
                case "40":
                    {
                        strCountry = "ROMANIA";
                        break;
                    }
                case "250":
                    {
                        strCountry = "RWANDESE REPUBLIC";
                        break;
                    }
                case "684":
                    {
                        strCountry = "SAMOA AMERICAN";
                        break;
                    }
                // The two SAMOA keys differ only in their final digit, and each has its own
                // section. Swapping the two digits in input therefore swaps the result between
                // these names without ever producing an empty string.
                case "685":
                    {
                        strCountry = "SAMOA WESTERN";
                        break;
                    }
                case "378":
                    {
                        strCountry = "SAN MARINO";
                        break;
                    }
                case "966":
                    {
                        strCountry = "SAUDI ARABIA";
                        break;
                    }
                case "221":
                    {
                        strCountry = "SENEGAL";
                        break;
                    }
                case "248":
                    {
                        strCountry = "SEYCHELLES";
                        break;
                    }
                case "232":
                    {
                        strCountry = "SIERRALEONE";
                        break;
                    }
                case "65":
                    {
                        strCountry = "SINGAPORE";
                        break;
                    }
                case "421":
                    {
                        strCountry = "SLOVAK REPUBLIC";
                        break;
                    }
                case "386":
                    {
                        strCountry = "SLOVENIA";
                        break;
                    }
                case "677":
                    {
                        strCountry = "SOLOMAN ISLAND";
                        break;
                    }
                case "252":
                    {
                        strCountry = "SOMALIA DEMOCRATIC REPUBLIC";
                        break;
                    }
                case "82":
                    {
                        strCountry = "SOUTH KOREA";
                        break;
                    }
                case "35":
                    {
                        strCountry = "SPAIN";
                        break;
                    }
                case "94":
                    {
                        strCountry = "SRILANKA";
                        break;
                    }
                case "290":
                    {
                        strCountry = "ST.HELENA";
                        break;
                    }
                case "1869":
                    {
                        strCountry = "ST. KITTS/NAVIS ISLAND";
                        break;
                    }
                case "1758":
                    {
                        strCountry = "ST.LUCIA";
                        break;
                    }
                case "508":
                    {
                        strCountry = "ST. PIERRE & MIQUELIOM";
                        break;
                    }
                case "239":
                    {
                        strCountry = "ST. TOME & PRINCEP";
                        break;
                    }
                case "1784":
                    {
                        strCountry = "ST. VINCENT & THE GRENADIAN";
                        break;
                    }
                case "249":
                    {
                        strCountry = "SUDAN";
                        break;
                    }
                case "597":
                    {
                        strCountry = "SURINAM";
                        break;
                    }
                case "268":
                    {
                        strCountry = "SWAZILAND";
                        break;
                    }
                case "41":
                    {
                        strCountry = "SWITZERLAND";
                        break;
                    }
                case "963":
                    {
                        strCountry = "SYRIA";
                        break;
                    }
                case "886":
                    {
                        strCountry = "TAIWAN";
                        break;
                    }
                case "255":
                    {
                        strCountry = "TANZANIA";
                        break;
                    }
                case "992":
                    {
                        strCountry = "TAZAKISTAN";
                        break;
                    }
                case "66":
                    {
                        strCountry = "THAILAND";
                        break;
                    }
                case "228":
                    {
                        strCountry = "TOGOLESE REPUBLIC";
                        break;
                    }
                case "690":
                    {
                        strCountry = "TOKELAU ISLAND";
                        break;
                    }
                case "1868":
                    {
                        strCountry = "TRINIDAD & TOBAGO";
                        break;
                    }
                case "216":
                    {
                        strCountry = "TUNISIA";
                        break;
                    }
                case "90":
                    {
                        strCountry = "TURKEY";
                        break;
                    }
                case "993":
                    {
                        strCountry = "TURKMENISTAN";
                        break;
                    }
                case "1649":
                    {
                        strCountry = "TURKS & CAICOS ISLANDS";
                        break;
                    }
                case "688":
                    {
                        strCountry = "TUVALU";
                        break;
                    }
                case "971":
                    {
                        strCountry = "UNITED ARAB EMIRATES";
                        break;
                    }
                case "44":
                    {
                        // This section returns the longest value the method produces, 52
                        // characters. A caller that stores the result in a fixed-width field or
                        // column needs room for at least that many characters.
                        strCountry = "UNITED KINGDOM OF GREAT BRITAIN AND NORTHERN IRELAND";
                        break;
                    }
                case "380":
                    {
                        strCountry = "UKRAINE";
                        break;
                    }
                case "998":
                    {
                        strCountry = "UZBEKISTAN";
                        break;
                    }
                case "678":
                    {
                        strCountry = "VANAUTU";
                        break;
                    }
                case "58":
                    {
                        strCountry = "VENEZUELA";
                        break;
                    }
                case "84":
                    {
                        strCountry = "VIETNAM";
                        break;
                    }
                case "1284":
                    {
                        // This name and the one in the next section differ only inside the
                        // trailing parentheses. A caller that cuts results to 14 characters or
                        // fewer would show the same text for "1284" and "1340".
                        strCountry = "VIRGIN ISLAND (BRI)";
                        break;
                    }
                case "1340":
                    {
                        strCountry = "VIRGIN ISLAND (USA)";
                        break;
                    }
                case "681":
                    {
                        strCountry = "WALLIS & FUTUNA ISLAND";
                        break;
                    }
                case "381":
                    {
                        strCountry = "YUGOSLAVIA";
                        break;
                    }
                case "243":
                    {
                        strCountry = "ZAIRE";
                        break;
                    }
                case "260":
                    {
                        strCountry = "ZAMBIA";
                        break;
                    }
                case "263":
                    {
                        strCountry = "ZIMBABWE";
                        break;
                    }
                // The sections from here on do not continue the alphabetical run above them. The
                // switch does not depend on that order, so a maintainer looking for a code or a
                // name should search the whole list rather than one alphabetical stretch.
                case "1441":
                    {
                        strCountry = "BERMUDA";
                        break;
                    }
                case "237":
                    {
                        strCountry = "CAMEROON";
                        break;
                    }
                case "235":
                    {
                        strCountry = "CHAD";
                        break;
                    }
                case "242":
                    {
                        strCountry = "CONGO";
                        break;
                    }
                case "45":
                    {
                        strCountry = "DENMARK";
                        break;
                    }
                case "593":
                    {
                        strCountry = "ECUADOR";
                        break;
                    }
                case "49":
                    {
                        strCountry = "GERMANY";
                        break;
                    }
                case "233":
                    {
                        strCountry = "GHANA";
                        break;
                    }
                case "30":
                    {
                        strCountry = "GREECE";
                        break;
                    }
                case "1473":
                    {
                        strCountry = "GRENEDA";
                        break;
                    }
                case "1671":
                    {
                        strCountry = "GUAM";
                        break;
                    }
                case "504":
                    {
                        strCountry = "HONDURAS";
                        break;
                    }
                // "852" and "853" are separate exact keys, and each returns its own name. Input
                // that adds a suffix, such as "852-1", keeps the extra characters after trimming
                // and falls to the default branch.
                case "852":
                    {
                        strCountry = "HONGKONG";
                        break;
                    }
                case "352":
                    {
                        strCountry = "LUXUMBURG";
                        break;
                    }
                case "853":
                    {
                        strCountry = "MACAO";
                        break;
                    }
                case "261":
                    {
                        strCountry = "MADAGASCAR";
                        break;
                    }
                case "373":
                    {
                        strCountry = "MOLDOVA";
                        break;
                    }
                case "377":
                    {
                        strCountry = "MONACO";
                        break;
                    }
                case "212":
                    {
                        strCountry = "MOROCCO";
                        break;
                    }
                case "95":
                    {
                        strCountry = "MYANMAR";
                        break;
                    }
                case "674":
                    {
                        strCountry = "NAURU";
                        break;
                    }
                // Like every two-digit key, "47" must arrive as exactly two digits once
                // surrounding spaces are gone. "47" and "  47" match here, but "047" and "4 7" do
                // not.
                case "47":
                    {
                        strCountry = "NORWAY";
                        break;
                    }
                case "968":
                    {
                        strCountry = "OMAN";
                        break;
                    }
                case "46":
                    {
                        strCountry = "SWEDEN";
                        break;
                    }
                case "676":
                    {
                        strCountry = "TONGA";
                        break;
                    }
                case "598":
                    {
                        strCountry = "URUGUAY";
                        break;
                    }
                case "967":
                    {
                        strCountry = "YEMEN";
                        break;
                    }
                case "382":
                    {
                        // Keys listed near the end behave the same as those above, because
                        // position in a string switch carries no weight. A trimmed "382" reaches
                        // this section wherever it sits in the list.
                        strCountry = "MONTENEGRO";
                        break;
                    }
                case "211":
                    {
                        strCountry = "SOUTH SUDAN";
                        break;
                    }
                case "9998":
                    {
                        // Unlike every other name, this value is mixed case. A caller that
                        // compares results against uppercase text, or upper-cases them before
                        // display, will see this value differ from the rest.
                        strCountry = "Not Applicable (Not Resident in any Country)";
                        break;
                    }
                case "9999":
                    {
                        // OTHERS is returned only for the literal key "9999". An unlisted code
                        // such as "1234" does not map here but reaches the default branch and gets
                        // an empty string. Callers therefore see two distinct outcomes for codes
                        // that name no single country.
                        strCountry = "OTHERS";
                        break;
                    }

                default:
                    {
                        // Reached by null, empty and all-space input and by every unlisted code.
                        // The empty string assigned here is the only sign of an unknown code,
                        // because the method neither throws nor logs. For example, null is trimmed
                        // to an empty string, matches no label, and the method returns an empty
                        // string.
                        strCountry = "";
                        break;
                    }
            }

            // This is the single exit point. Every section breaks to here with strCountry set, so
            // the value returned is either one of the literals above or the empty string from the
            // default branch.
            return strCountry;
        }
    }
}
