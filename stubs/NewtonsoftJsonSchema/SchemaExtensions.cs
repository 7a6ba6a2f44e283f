// Stand-in for Newtonsoft.Json.Schema's SchemaExtensions (the library may not be used here):
// validates a token against a JSchema through NJsonSchema and gives one message per error.
using System.Collections.Generic;
using Newtonsoft.Json.Linq;
using NJsonSchema.Validation;

namespace Newtonsoft.Json.Schema
{
    public static class SchemaExtensions
    {
        /// <summary>True when the token matches the schema; errorMessages holds every error found.</summary>
        public static bool IsValid(this JToken source, JSchema schema, out IList<string> errorMessages)
        {
            var messages = new List<string>();
            foreach (ValidationError error in schema.Inner.Validate(source))
                Collect(error, messages);
            errorMessages = messages;
            return messages.Count == 0;
        }

        private static void Collect(ValidationError error, List<string> messages)
        {
            // An error of a oneOf/anyOf branch carries the branch errors below it.
            var chained = error as ChildSchemaValidationError;
            if (chained != null && chained.Errors.Count > 0)
            {
                foreach (var branch in chained.Errors.Values)
                    foreach (var child in branch)
                        Collect(child, messages);
                return;
            }
            // NJsonSchema writes paths as "#/ITR.ITR1.PAN"; the messages give "ITR.ITR1.PAN".
            string path = (error.Path ?? "").TrimStart('#', '/');
            string message = error.Kind + ". Path '" + path + "'";
            if (error.HasLineInfo)
                message += ", line " + error.LineNumber + ", position " + error.LinePosition;
            messages.Add(message + ".");
        }
    }
}
