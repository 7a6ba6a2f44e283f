/*
 * Checks JsonValidator.ValidateITRJson against a schema and sample returns kept in the Data
 * folder, across three outcomes. A valid return gives Valid with a non-null, empty ErrorList. A
 * return that breaks the schema gives Valid false and one message per error. A missing schema file
 * or cut-off JSON gives Valid false with ErrorList left null, so callers can tell a failed check
 * from a failed read.
 */
using System;
using System.IO;
using System.Linq;
using BriteRex.API21;
using Xunit;

namespace BriteRex.API21.Tests
{
    public class JsonValidatorTests
    {
        /// <summary>
        /// Paths are built from AppDomain.CurrentDomain.BaseDirectory, so the Data files must be
        /// copied into the test output folder or every test here fails to find them.
        /// </summary>
        private static string DataFile(string name)
        {
            return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", name);
        }

        [Fact]
        public void ValidReturnPassesTheSchema()
        {
            JSonValidatorResponse response = JsonValidator.ValidateITRJson(DataFile("ReturnSchema.json"), File.ReadAllText(DataFile("ValidReturn.json")));

            Assert.True(response.Valid);
            Assert.NotNull(response.ErrorList);
            Assert.Empty(response.ErrorList);
        }

        [Fact]
        public void InvalidReturnReportsEachError()
        {
            JSonValidatorResponse response = JsonValidator.ValidateITRJson(DataFile("ReturnSchema.json"), File.ReadAllText(DataFile("InvalidReturn.json")));

            Assert.False(response.Valid);
            Assert.Equal(2, response.ErrorList.Count);
            Assert.Contains(response.ErrorList, e => e.Contains("PAN"));
            Assert.Contains(response.ErrorList, e => e.Contains("GrossTotIncome"));
        }

        [Fact]
        public void UnreadableInputGivesInvalidWithoutErrorList()
        {
            JSonValidatorResponse missingSchema = JsonValidator.ValidateITRJson(DataFile("NoSuchSchema.json"), File.ReadAllText(DataFile("ValidReturn.json")));
            JSonValidatorResponse brokenJson = JsonValidator.ValidateITRJson(DataFile("ReturnSchema.json"), "{ \"ITR\": ");

            Assert.False(missingSchema.Valid);
            Assert.Null(missingSchema.ErrorList);
            Assert.False(brokenJson.Valid);
            Assert.Null(brokenJson.ErrorList);
        }
    }
}
