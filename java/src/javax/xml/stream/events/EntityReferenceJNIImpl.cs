/*
 * Wraps an existing Java object that implements the StAX entity reference event interface. It can
 * only be built around a JObject, so no Java object is created here. The static constructor
 * resolves every method against the interface itself, and each C# method forwards to its ID on the
 * wrapped object. Interface-typed results come back in the matching JNI implementation wrapper,
 * while primitives are returned unchanged.
 */
using System;
using Caffeine.Jni;


namespace javax.xml.stream.events {
public sealed class EntityReferenceJNIImpl : java.lang.Object, EntityReference {
    private static readonly JClass clazz;

    static EntityReferenceJNIImpl() {
        // The class looked up is the EntityReference interface, so these IDs name interface
        // methods rather than those of one concrete Java class.
        clazz = JClass.ForName("javax/xml/stream/events/EntityReference");
        getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        getDeclaration_mid1 = clazz.GetMethod("getDeclaration", "()Ljavax/xml/stream/events/EntityDeclaration;");
        getLocation_mid2 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
        getEventType_mid3 = clazz.GetMethod("getEventType", "()I");
        isStartElement_mid4 = clazz.GetMethod("isStartElement", "()Z");
        isCharacters_mid5 = clazz.GetMethod("isCharacters", "()Z");
        isEndElement_mid6 = clazz.GetMethod("isEndElement", "()Z");
        isAttribute_mid7 = clazz.GetMethod("isAttribute", "()Z");
        asCharacters_mid8 = clazz.GetMethod("asCharacters", "()Ljavax/xml/stream/events/Characters;");
        asEndElement_mid9 = clazz.GetMethod("asEndElement", "()Ljavax/xml/stream/events/EndElement;");
        asStartElement_mid10 = clazz.GetMethod("asStartElement", "()Ljavax/xml/stream/events/StartElement;");
        getSchemaType_mid11 = clazz.GetMethod("getSchemaType", "()Ljavax/xml/namespace/QName;");
        isEndDocument_mid12 = clazz.GetMethod("isEndDocument", "()Z");
        isEntityReference_mid13 = clazz.GetMethod("isEntityReference", "()Z");
        isProcessingInstruction_mid14 = clazz.GetMethod("isProcessingInstruction", "()Z");
        isStartDocument_mid15 = clazz.GetMethod("isStartDocument", "()Z");
        writeAsEncodedUnicode_mid16 = clazz.GetMethod("writeAsEncodedUnicode", "(Ljava/io/Writer;)V");
        isNamespace_mid17 = clazz.GetMethod("isNamespace", "()Z");
    }

    public EntityReferenceJNIImpl(JObject other) : base(other) {
    }

    public static JClass JClass { get { return clazz; } }

    private static readonly JMethod getName_mid0;
    public java.lang.String getName()
    {
        java.lang.String __ret = new java.lang.String(getName_mid0.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getDeclaration_mid1;
    public EntityDeclaration getDeclaration()
    {
        // The C# return type is the EntityDeclaration interface, which cannot be instantiated.
        // Each call therefore creates a new EntityDeclarationJNIImpl around the returned
        // reference.
        EntityDeclarationJNIImpl __ret = new EntityDeclarationJNIImpl(getDeclaration_mid1.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getLocation_mid2;
    public Location getLocation()
    {
        LocationJNIImpl __ret = new LocationJNIImpl(getLocation_mid2.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getEventType_mid3;
    public int getEventType()
    {
        // The event type comes back as a raw int from Java, with no mapping to a C# enum.
        int __ret = getEventType_mid3.CallInt(this);
        return __ret;
    }

    private static readonly JMethod isStartElement_mid4;
    public bool isStartElement()
    {
        bool __ret = isStartElement_mid4.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod isCharacters_mid5;
    public bool isCharacters()
    {
        bool __ret = isCharacters_mid5.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod isEndElement_mid6;
    public bool isEndElement()
    {
        bool __ret = isEndElement_mid6.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod isAttribute_mid7;
    public bool isAttribute()
    {
        bool __ret = isAttribute_mid7.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod asCharacters_mid8;
    public Characters asCharacters()
    {
        // The as conversions wrap whatever reference Java returns in the requested implementation
        // class, with no C# type check first. Whether a conversion is valid for this event is left
        // entirely to the Java call.
        CharactersJNIImpl __ret = new CharactersJNIImpl(asCharacters_mid8.CallObject(this));
        return __ret;
    }

    private static readonly JMethod asEndElement_mid9;
    public EndElement asEndElement()
    {
        EndElementJNIImpl __ret = new EndElementJNIImpl(asEndElement_mid9.CallObject(this));
        return __ret;
    }

    private static readonly JMethod asStartElement_mid10;
    public StartElement asStartElement()
    {
        StartElementJNIImpl __ret = new StartElementJNIImpl(asStartElement_mid10.CallObject(this));
        return __ret;
    }

    private static readonly JMethod getSchemaType_mid11;
    public javax.xml.nameSpace.QName getSchemaType()
    {
        // QName is a class rather than an interface, so it is wrapped directly instead of through
        // a JNIImpl type.
        javax.xml.nameSpace.QName __ret = new javax.xml.nameSpace.QName(getSchemaType_mid11.CallObject(this));
        return __ret;
    }

    private static readonly JMethod isEndDocument_mid12;
    public bool isEndDocument()
    {
        bool __ret = isEndDocument_mid12.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod isEntityReference_mid13;
    public bool isEntityReference()
    {
        bool __ret = isEntityReference_mid13.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod isProcessingInstruction_mid14;
    public bool isProcessingInstruction()
    {
        bool __ret = isProcessingInstruction_mid14.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod isStartDocument_mid15;
    public bool isStartDocument()
    {
        bool __ret = isStartDocument_mid15.CallBoolean(this);
        return __ret;
    }

    private static readonly JMethod writeAsEncodedUnicode_mid16;
    public void writeAsEncodedUnicode(java.io.Writer arg0)
    {
        // The writer is handed to Java as is. The event writes its encoded form to that Java
        // Writer and nothing is returned.
        writeAsEncodedUnicode_mid16.CallVoid(this, arg0);
    }

    private static readonly JMethod isNamespace_mid17;
    public bool isNamespace()
    {
        bool __ret = isNamespace_mid17.CallBoolean(this);
        return __ret;
    }

}

}
