namespace org.xml.sax.helpers
{
  /// <summary>
  /// Wraps a Java SAX AttributesImpl, a mutable attribute list addressed by zero-based index or by
  /// name.
  /// </summary>
  public class AttributesImpl : java.lang.Object, Attributes
  {
    /// <summary>Returns the underlying Java class for the org.xml.sax.helpers.AttributesImpl type.</summary>
    public static new Caffeine.Jni.JClass JClass
    {
      get {
        return clazz;
      }
    }

    /// <summary>
    /// All handles below are resolved once, in the static constructor, and shared by every
    /// instance.
    /// </summary>
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JConstructor ctor0;
    private static readonly Caffeine.Jni.JConstructor ctor1;
    private static readonly Caffeine.Jni.JMethod getLength_mid0;
    private static readonly Caffeine.Jni.JMethod clear_mid1;
    private static readonly Caffeine.Jni.JMethod getValue_mid2;
    private static readonly Caffeine.Jni.JMethod getValue_mid3;
    private static readonly Caffeine.Jni.JMethod getValue_mid4;
    private static readonly Caffeine.Jni.JMethod getType_mid5;
    private static readonly Caffeine.Jni.JMethod getType_mid6;
    private static readonly Caffeine.Jni.JMethod getType_mid7;
    private static readonly Caffeine.Jni.JMethod setValue_mid8;
    private static readonly Caffeine.Jni.JMethod getIndex_mid9;
    private static readonly Caffeine.Jni.JMethod getIndex_mid10;
    private static readonly Caffeine.Jni.JMethod setType_mid11;
    private static readonly Caffeine.Jni.JMethod setAttribute_mid12;
    private static readonly Caffeine.Jni.JMethod removeAttribute_mid13;
    private static readonly Caffeine.Jni.JMethod addAttribute_mid14;
    private static readonly Caffeine.Jni.JMethod getQName_mid15;
    private static readonly Caffeine.Jni.JMethod getLocalName_mid16;
    private static readonly Caffeine.Jni.JMethod getURI_mid17;
    private static readonly Caffeine.Jni.JMethod setAttributes_mid18;
    private static readonly Caffeine.Jni.JMethod setLocalName_mid19;
    private static readonly Caffeine.Jni.JMethod setURI_mid20;
    private static readonly Caffeine.Jni.JMethod setQName_mid21;

    /// <summary>
    /// Overloads of getValue, getType and getIndex differ only in their JNI signatures, so each
    /// needs its own handle; the field suffix number is not the Java argument count.
    /// </summary>
    static AttributesImpl()
    {
      clazz = Caffeine.Jni.JClass.ForName("org/xml/sax/helpers/AttributesImpl");
      ctor0 = clazz.GetConstructor("()V");
      // Signature "(Lorg/xml/sax/Attributes;)V" builds a new list holding a copy of the given
      // attributes.
      ctor1 = clazz.GetConstructor("(Lorg/xml/sax/Attributes;)V");
      getLength_mid0 = clazz.GetMethod("getLength", "()I");
      clear_mid1 = clazz.GetMethod("clear", "()V");
      getValue_mid2 = clazz.GetMethod("getValue", "(Ljava/lang/String;)Ljava/lang/String;");
      getValue_mid3 = clazz.GetMethod("getValue", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
      getValue_mid4 = clazz.GetMethod("getValue", "(I)Ljava/lang/String;");
      getType_mid5 = clazz.GetMethod("getType", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
      getType_mid6 = clazz.GetMethod("getType", "(Ljava/lang/String;)Ljava/lang/String;");
      getType_mid7 = clazz.GetMethod("getType", "(I)Ljava/lang/String;");
      setValue_mid8 = clazz.GetMethod("setValue", "(ILjava/lang/String;)V");
      getIndex_mid9 = clazz.GetMethod("getIndex", "(Ljava/lang/String;)I");
      getIndex_mid10 = clazz.GetMethod("getIndex", "(Ljava/lang/String;Ljava/lang/String;)I");
      setType_mid11 = clazz.GetMethod("setType", "(ILjava/lang/String;)V");
      // Six parameters: the index followed by URI, local name, qualified name, type and value, in
      // that order.
      setAttribute_mid12 = clazz.GetMethod("setAttribute", "(ILjava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      removeAttribute_mid13 = clazz.GetMethod("removeAttribute", "(I)V");
      // Five parameters in the same order as setAttribute, without the index; the new entry is
      // appended at the end.
      addAttribute_mid14 = clazz.GetMethod("addAttribute", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      getQName_mid15 = clazz.GetMethod("getQName", "(I)Ljava/lang/String;");
      getLocalName_mid16 = clazz.GetMethod("getLocalName", "(I)Ljava/lang/String;");
      getURI_mid17 = clazz.GetMethod("getURI", "(I)Ljava/lang/String;");
      setAttributes_mid18 = clazz.GetMethod("setAttributes", "(Lorg/xml/sax/Attributes;)V");
      setLocalName_mid19 = clazz.GetMethod("setLocalName", "(ILjava/lang/String;)V");
      setURI_mid20 = clazz.GetMethod("setURI", "(ILjava/lang/String;)V");
      setQName_mid21 = clazz.GetMethod("setQName", "(ILjava/lang/String;)V");
    }

    /// <summary>Constructs a new instance of the org.xml.sax.helpers.AttributesImpl type with the specified arguments.</summary>
    public AttributesImpl() : base(ctor0, new object[] {})
    {

    }

    /// <summary>Constructs a new instance of the org.xml.sax.helpers.AttributesImpl type with the specified arguments.</summary>
    public AttributesImpl(Attributes arg0) : base(ctor1, new object[] {arg0})
    {

    }

    /// <summary>Creates a wrapper instance for a org.xml.sax.helpers.AttributesImpl object.</summary>
    protected AttributesImpl(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {

    }

    /// <summary>Wraps a reference to the underlying org.xml.sax.helpers.AttributesImpl instance.</summary>
    public AttributesImpl(Caffeine.Jni.JObject other) : base(other)
    {

    }

    // Class methods
    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getLength method on this instance.</summary>
    public virtual  int getLength()
    {
      // Valid indexes for the index-based methods below run from 0 to this count minus one.
      var ret = getLength_mid0.CallInt(this, new object[] {});
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.clear method on this instance.</summary>
    public virtual  void clear()
    {
      clear_mid1.CallVoid(this, new object[] {});
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getValue method on this instance.</summary>
    public virtual  java.lang.String getValue(java.lang.String arg0)
    {
      // Looks up by qualified name; the reply is always wrapped in a new java.lang.String, even
      // when the Java method returns null for a missing name.
      var ret = new java.lang.String(getValue_mid2.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getValue method on this instance.</summary>
    public virtual  java.lang.String getValue(java.lang.String arg0, java.lang.String arg1)
    {
      // Two-argument lookup takes namespace URI then local name, not a qualified name.
      var ret = new java.lang.String(getValue_mid3.CallObject(this, arg0, arg1));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getValue method on this instance.</summary>
    public virtual  java.lang.String getValue(int arg0)
    {
      // The index form relies on Java range checks; an index outside 0 to length minus one is
      // handled entirely by the Java method.
      var ret = new java.lang.String(getValue_mid4.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getType method on this instance.</summary>
    public virtual  java.lang.String getType(java.lang.String arg0, java.lang.String arg1)
    {
      // Same URI then local name order as the two-argument getValue.
      var ret = new java.lang.String(getType_mid5.CallObject(this, arg0, arg1));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getType method on this instance.</summary>
    public virtual  java.lang.String getType(java.lang.String arg0)
    {
      var ret = new java.lang.String(getType_mid6.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getType method on this instance.</summary>
    public virtual  java.lang.String getType(int arg0)
    {
      var ret = new java.lang.String(getType_mid7.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setValue method on this instance.</summary>
    public virtual  void setValue(int arg0, java.lang.String arg1)
    {
      // Replaces the value at an existing index; the attribute count does not change.
      setValue_mid8.CallVoid(this, arg0, arg1);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getIndex method on this instance.</summary>
    public virtual  int getIndex(java.lang.String arg0)
    {
      // Matches by qualified name; the Java method reports a name not in the list as -1, which is
      // returned unchanged.
      var ret = getIndex_mid9.CallInt(this, arg0);
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getIndex method on this instance.</summary>
    public virtual  int getIndex(java.lang.String arg0, java.lang.String arg1)
    {
      // URI then local name, matching the two-argument getValue and getType.
      var ret = getIndex_mid10.CallInt(this, arg0, arg1);
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setType method on this instance.</summary>
    public virtual  void setType(int arg0, java.lang.String arg1)
    {
      setType_mid11.CallVoid(this, arg0, arg1);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setAttribute method on this instance.</summary>
    public virtual  void setAttribute(int arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4, java.lang.String arg5)
    {
      // Overwrites every field of the attribute at the given index in one call; arguments are
      // passed in the order of the signature above.
      setAttribute_mid12.CallVoid(this, arg0, arg1, arg2, arg3, arg4, arg5);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.removeAttribute method on this instance.</summary>
    public virtual  void removeAttribute(int arg0)
    {
      // Removing an entry shifts later ones down by one, so indexes held from before the call may
      // point to a different attribute.
      removeAttribute_mid13.CallVoid(this, arg0);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.addAttribute method on this instance.</summary>
    public virtual  void addAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4)
    {
      // Appends without checking for an existing attribute of the same name, so duplicates can be
      // added.
      addAttribute_mid14.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getQName method on this instance.</summary>
    public virtual  java.lang.String getQName(int arg0)
    {
      // Like the other index reads, the result is always wrapped, even when the Java side returns
      // null.
      var ret = new java.lang.String(getQName_mid15.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getLocalName method on this instance.</summary>
    public virtual  java.lang.String getLocalName(int arg0)
    {
      var ret = new java.lang.String(getLocalName_mid16.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.getURI method on this instance.</summary>
    public virtual  java.lang.String getURI(int arg0)
    {
      var ret = new java.lang.String(getURI_mid17.CallObject(this, arg0));
      return ret;
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setAttributes method on this instance.</summary>
    public virtual  void setAttributes(Attributes arg0)
    {
      // Replaces the whole list with a copy of the given attributes; prior entries are discarded.
      setAttributes_mid18.CallVoid(this, arg0);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setLocalName method on this instance.</summary>
    public virtual  void setLocalName(int arg0, java.lang.String arg1)
    {
      // Changes only the local name at this index; the qualified name and URI are left as they
      // are.
      setLocalName_mid19.CallVoid(this, arg0, arg1);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setURI method on this instance.</summary>
    public virtual  void setURI(int arg0, java.lang.String arg1)
    {
      // Changes only the namespace URI at the given index.
      setURI_mid20.CallVoid(this, arg0, arg1);
    }

    /// <summary>Calls the org.xml.sax.helpers.AttributesImpl.setQName method on this instance.</summary>
    public virtual  void setQName(int arg0, java.lang.String arg1)
    {
      // Changes only the qualified name; the local name and URI keep their values.
      setQName_mid21.CallVoid(this, arg0, arg1);
    }

  }

}
