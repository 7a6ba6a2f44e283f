/*
 * Holds one assessee's details as public string fields: name parts, four address lines, two
 * emails, city, state, PIN, country, phone numbers, Pan values, an office distribution flag and a
 * ward. No logic or checks apply, and unset fields stay null.
 */
using System.Web;

namespace BriteRex
{
    public class Assessee
    {
        public string Title;
        public string First_Name;
        public string Middle_Name;
        public string Last_Name;
        public string Surname;
        public string Address1;
        public string Address2;
        public string Address3;
        public string Address4;
        public string Email1;
        public string Email2;
        public string City;
        public string State;
        public string PIN;
        public string Country;
        public string PhoneSTD;
        public string Phone;
        public string Mobile;
        public string Pan;
        public string Pan_Partnership;
        public string OfficeDistributionFlag;
        public string Ward;
    }
}
