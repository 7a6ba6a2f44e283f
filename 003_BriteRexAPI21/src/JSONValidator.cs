/*
 * Checks a JSON string against a JSON Schema read from disk, and reports the result as a validity
 * flag plus a list of messages.
 */
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;
using System;
using System.Collections.Generic;
using System.IO;

namespace BriteRex.API21
{
    public class JSonValidatorResponse : EventArgs
    {
        public bool Valid   { get; set; }
        public IList<string> ErrorList { get; set; }
    }

    public static class JsonValidator
    {
        /// <summary>
        /// The schema file is read and parsed on every call. Any exception returns Valid false with
        /// a null ErrorList, so callers must check for null. That includes a missing file, a
        /// malformed schema, or JSON whose top level is not an object, since JObject.Parse rejects
        /// arrays.
        /// </summary>
        public static JSonValidatorResponse ValidateITRJson(string strSchemaPath, string strJsonString)
        {
            try
            {
                //// Read schema.json        
                string schemaJson = File.ReadAllText(strSchemaPath);

                // Parse schema
                JSchema schema = JSchema.Parse(schemaJson);

                // Parse json
                JObject jsonFileData = JObject.Parse(strJsonString);

                // Check if valid
                IList<string> errorDetails;
                bool valid = jsonFileData.IsValid(schema, out errorDetails);

                return new JSonValidatorResponse { Valid = valid, ErrorList = errorDetails };
            }
            catch (Exception ex)
            {
                var strException = ex.Message;
                return new JSonValidatorResponse { Valid = false, ErrorList = null };
            }
        }
    }
}
