/*
 * Describes the shape of a JSON document as plain classes with public getters and setters, so it
 * can be read into objects or written from them. Rootobject is the entry point: it holds download
 * metadata, a header, part A, part B and a footer. Part B nests sections, and sections nest
 * elements and subsections. Every class has an empty public constructor and no logic, so any
 * checking of values falls to the code that fills or reads these objects.
 */
namespace BriteRex.API21
{   
    // Root AIS Element contains AIS, header, partA, PartB, rejectedFeedbacks, Footer

    public class AISJson
    {
        public AISJson() { }
        public class Rootobject
        {   
            public Rootobject() {  }
            public AIS AIS { get; set; }
            public Header header { get; set; }
            public Parta partA { get; set; }
            public Partb partB { get; set; }
            /// <summary>
            /// This property is typed as object, so it takes any JSON shape without a fixed class;
            /// the same holds for fileSize.
            /// </summary>
            public object rejectedFeedbacks { get; set; }
            public Footer footer { get; set; }
            public object fileSize { get; set; }
        }

        public class AIS 
        {   
            public AIS() {}
            public string Pan { get; set; }
            public string jsonVersion { get; set; }
            public string downloadDate { get; set; }
            public string utilityVersion { get; set; }
        }

        public class Header 
        {   
            public Header() {}
            public string title { get; set; }
            /// <summary>
            /// Labels and data are held in two separate string arrays, and nothing here ties their
            /// lengths together, so readers should not assume that the indexes match without
            /// checking.
            /// </summary>
            public string[] columnLabel { get; set; }
            public string[] columnData { get; set; }
        }

        public class Parta  
        {   
            public Parta() {}
            public string heading { get; set; }
            public string title { get; set; }
            public string[] columnLabel { get; set; }
            public string[] columnData { get; set; }
        }

        // Partb Element contains title, sections
        public class Partb    
        {   
            public Partb() {}
            public string title { get; set; }
            public Section[] sections { get; set; }
        }

        // Section Element contains sectionKey, title, heading, elements and subsections
        public class Section
        {   
            public Section() {}
            public string sectionKey { get; set; }
            public string title { get; set; }
            public string heading { get; set; }
            /// <summary>
            /// A section can carry direct elements and subsections at the same time; subsections
            /// use Element1, which has no l1 or l2 tables.
            /// </summary>
            public Element[] elements { get; set; }
            public Subsection[] subSections { get; set; }
        }

        // Element Element contains title, l2, l1, columnLabel, columndata and columnDataType
        public class Element
        {   
            public Element() {}
            public string title { get; set; }
            public L2 l2 { get; set; }
            public L1 l1 { get; set; }
            public string[] columnLabel { get; set; }
            /// <summary>
            /// This is a jagged array: each inner array is one row of string cells, and rows may
            /// differ in length.
            /// </summary>
            public string[][] columnData { get; set; }
            public string[] columnDataType { get; set; }
        }

        public class L2
        {   
            public L2() {}
            public string[] columnLabel { get; set; }
            public string[][] columnData { get; set; }
            public string[] columnDataType { get; set; }
        }

        public class L1
        {   
            public L1() {}
            /// <summary>
            /// Unlike L2 and Element, the labels here are objects that carry metadata for each
            /// column, such as type, order, edit and mandatory flags, and validation rules.
            /// </summary>
            public Columnlabel[] columnLabel { get; set; }
            public string[][] columnData { get; set; }
            public string[] columnDataType { get; set; }
        }

        public class Columnlabel
        {   
            public Columnlabel() {}
            public string field { get; set; }
            public string name { get; set; }
            public string type { get; set; }
            /// <summary>
            /// This holds an ordering number for the column; nothing in this class sorts by it.
            /// </summary>
            public int seq { get; set; }
            public string sumRequired { get; set; }
            public bool isEditable { get; set; }
            public bool isMandatory { get; set; }
            public bool displayFeedback { get; set; }
            public string infoCode { get; set; }
            public Validationregex[] validationRegex { get; set; }
        }

        public class Validationregex
        {   
            public Validationregex() {}
            /// <summary>
            /// The rule is typed as object, so it may arrive as a string, a number or a nested
            /// structure.
            /// </summary>
            public object rule { get; set; }
            public string message { get; set; }
            public string type { get; set; }
        }

        // Subsection Element contains sectionKey, title, elements
        public class Subsection
        {   
            public Subsection() {}
            public string sectionKey { get; set; }
            public string title { get; set; }
            public Element1[] elements { get; set; }
        }

        // Element Element contains title, columnLabel, columndata and columnDataType
        public class Element1
        {   
            public Element1() {}
            public string title { get; set; }
            public string[] columnLabel { get; set; }
            public string[][] columnData { get; set; }
            public string[] columnDataType { get; set; }
        }

        public class Footer
        {
            public Footer() {}
            public string title { get; set; }
            public string[] columnLabel { get; set; }
            public string[] columnData { get; set; }
        }
    }
}
