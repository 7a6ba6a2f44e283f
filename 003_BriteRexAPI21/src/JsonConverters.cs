/*
 * Provides two Newtonsoft converters: one writes whole-valued doubles as integers, the other trims
 * strings and collapses repeated spaces as they are read.
 */
using Newtonsoft.Json;
using System;

namespace BriteRex.API21
{   
    public class DoubleFormatConverter : JsonConverter<double>
    {
        public override void WriteJson(JsonWriter writer, double value, JsonSerializer serializer)
        {
            // For example, 12.0 is written as 12 and 12.5 stays 12.5. Infinities pass the truncate
            // test and make Convert.ToInt64 throw OverflowException, as does any whole value
            // outside the long range.
            if (Math.Truncate(value) == value)
                writer.WriteValue(Convert.ToInt64(value));
            else
                writer.WriteValue(value);
        }

        public override double ReadJson(JsonReader reader, Type objectType,
                                        double existingValue, bool hasExistingValue,
                                        JsonSerializer serializer)
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// CanRead is false, so Newtonsoft never calls ReadJson and reads doubles normally.
        /// </summary>
        public override bool CanRead => false;
    }

    public class TrimmingConverter : JsonConverter
    {
        public override bool CanRead => true;

        /// <summary>
        /// CanWrite is false, so Newtonsoft does not call WriteJson, and strings are written
        /// unchanged.
        /// </summary>
        public override bool CanWrite => false;

        public override bool CanConvert(Type objectType) => objectType == typeof(string);

        public override object ReadJson(JsonReader reader, Type objectType, object existingValue, JsonSerializer serializer)
        {
            string value = ((string)reader.Value)?.Trim();
            // The loop is needed because one pass only halves each run of spaces: four spaces
            // become two, then one, so "  a    b " becomes "a b". Only spaces are collapsed; tabs
            // inside the text stay.
            while (value != null && value.Contains("  "))
            {
                value = value.Replace("  ", " ");
            }
            return value;
        }


        public override void WriteJson(JsonWriter writer, object value, JsonSerializer serializer)
        {
            if (!string.IsNullOrEmpty((string)value))
            {
                string str = ((string)value)?.Trim();
                while (str.Contains("  "))
                {
                    str = str.Replace("  ", " ");
                }
                writer.WriteValue(str.Trim());
            }
            else
                writer.WriteValue(value);
        }
    }

}
