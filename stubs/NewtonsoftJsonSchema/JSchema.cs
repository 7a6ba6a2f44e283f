// Stand-in for Newtonsoft.Json.Schema's JSchema (the library may not be used here): a parsed JSON
// schema, read and kept by NJsonSchema, which does the validation.
using System;
using NJsonSchemaDocument = NJsonSchema.JsonSchema;

namespace Newtonsoft.Json.Schema
{
    public class JSchema
    {
        internal NJsonSchemaDocument Inner { get; private set; }

        private JSchema(NJsonSchemaDocument inner)
        {
            Inner = inner;
        }

        /// <summary>Reads a schema from its JSON text; throws on text that is no schema.</summary>
        public static JSchema Parse(string json)
        {
            if (json == null)
                throw new ArgumentNullException(nameof(json));
            return new JSchema(NJsonSchemaDocument.FromJsonAsync(json).GetAwaiter().GetResult());
        }
    }
}
