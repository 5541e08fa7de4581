namespace PatchDownloader.com.lansavia.www {
    
    
    /// <remarks/>
    // No file names the members of Places; nothing reads DomainDetails.Place.
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public enum Places {
        
        /// <remarks/>
        None,
    }
}
