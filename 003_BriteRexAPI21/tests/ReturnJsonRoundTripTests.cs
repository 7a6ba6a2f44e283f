/*
 * Serializes an ITR-7 house-property entry with one co-owner through DoubleFormatConverter and
 * checks the text for number format and left-out fields. It then reads the text back and
 * serializes it again, to show that what is written survives a round trip unchanged.
 */
using System.Collections.Generic;
using BriteRex.API21;
using Newtonsoft.Json;
using Xunit;
using PropertyDetails = BriteRex.API21.ITR7_25MainJson.ITR7Json.ScheduleHPJson.PropertyDetailsJson;

namespace BriteRex.API21.Tests
{
    public class ReturnJsonRoundTripTests
    {
        [Fact]
        public void PropertyDetailsRoundTripWithDoubleFormatConverter()
        {
            var property = new PropertyDetails
            {
                HPSNo = 1,
                PropertyOwner = "SE",
                PropCoOwnedFlg = "YES",
                AssessePercentShareProp = 50.0,
                ifLetOut = "Y",
                CoOwners = new List<PropertyDetails.CoOwnersJson>
                {
                    new PropertyDetails.CoOwnersJson { CoOwnersSNo = 1, NameCoOwner = "R KUMAR", PAN_CoOwner = "ABCDE1234F", PercentShareProperty = 12.5 }
                }
            };

            string json = JsonConvert.SerializeObject(property, new DoubleFormatConverter());
            var back = JsonConvert.DeserializeObject<PropertyDetails>(json);

            // Whole-valued doubles are written as integers, others keep their fraction.
            Assert.Contains("\"AssessePercentShareProp\":50,", json);
            Assert.Contains("\"PercentShareProperty\":12.5", json);
            // Empty identifiers are left out by their ShouldSerialize methods.
            Assert.DoesNotContain("Aadhaar_CoOwner", json);
            Assert.Equal(50.0, back.AssessePercentShareProp);
            Assert.Equal("ABCDE1234F", back.CoOwners[0].PAN_CoOwner);
            Assert.Equal(12.5, back.CoOwners[0].PercentShareProperty);
            // Identical text from the read-back copy shows that the integer form 50 reads into the
            // double and is written out the same way again.
            Assert.Equal(json, JsonConvert.SerializeObject(back, new DoubleFormatConverter()));
        }
    }
}
