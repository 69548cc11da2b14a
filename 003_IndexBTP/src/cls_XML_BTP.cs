/*
 * Defines the classes that XmlSerializer maps to and from an XML document whose root element is
 * IndexBTP. The root holds a list of Index entries, and each entry carries Groupe, Index and
 * Intitule text plus a list of dated decimal values. The properties only store and return their
 * backing fields, with no checks.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace IndexBTP
{
    [XmlRoot(ElementName = "IndexBTP")]
    public class cls_XML_BTP
    {
        /// <summary>
        /// Starts out null, so code that builds the object must assign indexes before adding
        /// entries.
        /// </summary>
        private List<Index> myIndexes;

        /// <summary>
        /// XmlSerializer needs a public parameterless constructor to create the root while reading.
        /// </summary>
        public cls_XML_BTP()
        {
        }

        /// <summary>
        /// With no name given, the wrapper element takes the property name, giving
        /// &lt;indexes&gt;&lt;Index&gt;…&lt;/Index&gt;&lt;/indexes&gt;, and a null entry is written
        /// with xsi:nil="true".
        /// </summary>
        [XmlArray]
        [XmlArrayItem(ElementName = "Index", IsNullable = true, Type = typeof(Index))]
        public List<Index> indexes
        {
            get
            {
                return myIndexes;
            }
            set
            {
                myIndexes = value;
            }
        }
    }

    public class Index
    {
        private string _str_Groupe;
        private string _str_Index;
        private string _str_Intitule;
        private List<Valeur> myValues;

        public Index()
        {
        }

        [XmlElement("Groupe")]
        public string str_Groupe
        {
            get
            {
                return _str_Groupe;
            }
            set
            {
                _str_Groupe = value;
            }
        }

        [XmlElement("Index")]
        public string str_Index
        {
            get
            {
                return _str_Index;
            }
            set
            {
                _str_Index = value;
            }
        }

        [XmlElement("Intitule")]
        public string str_Intitule
        {
            get
            {
                return _str_Intitule;
            }
            set
            {
                _str_Intitule = value;
            }
        }

        /// <summary>
        /// The wrapper element is named Valeurs, and each item inside it is named valeur.
        /// </summary>
        [XmlArray]
        [XmlArrayItem(ElementName = "valeur", IsNullable = true, Type = typeof(Valeur))]
        public List<Valeur> Valeurs
        {
            get
            {
                return this.myValues;
            }
            set
            {
                this.myValues = value;
            }
        }
    }

    public class Valeur
    {
        private DateTime _Date;
        private decimal _Value;
        public Valeur()
        {
        }

        /// <summary>
        /// Written as an xs:dateTime attribute named date.
        /// </summary>
        [XmlAttribute("date")]
        public DateTime Date
        {
            get
            {
                return _Date;
            }
            set
            {
                _Date = value;
            }
        }

        /// <summary>
        /// The decimal becomes the element's text, so 12.5 gives &lt;valeur
        /// date="…"&gt;12.5&lt;/valeur&gt;.
        /// </summary>
        [XmlText]
        public Decimal Value
        {
            get
            {
                return _Value;
            }
            set
            {
                _Value = value;
            }
        }
    }
}
