/*
 * Exposes the Java security classes Identity and Signer to C# over JNI through the Caffeine.Jni
 * wrappers. Each class resolves its Java class, constructors and methods once into static handles.
 * Each method passes the current object and its arguments to one handle and wraps any object
 * result in a matching C# type. Signer's public constructors hand Signer's own Java constructors
 * to Identity's protected constructor, and of Identity's methods Signer overrides only toString.
 */
namespace java.security
{
    using Caffeine.Jni;

    public abstract class Identity : global::java.lang.Object, Principal, global::java.io.Serializable
    {
        /// <summary>
        /// Static initializers run in declaration order, so clazz has to stay above the constructor
        /// and method handles that are looked up from it; moved below them, it would still be null
        /// when they run.
        /// </summary>
        static readonly JClass clazz = JClass.ForName("java/security/Identity");
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/security/IdentityScope;)V");
        /// <summary>
        /// The strings are JVM type descriptors: (Z)Ljava/lang/String; names the overload that
        /// takes a boolean and returns a String, which tells this handle apart from the
        /// parameterless toString in toString_mid11.
        /// </summary>
        static readonly JMethod toString_mid0 = clazz.GetMethod("toString", "(Z)Ljava/lang/String;");
        static readonly JMethod getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        static readonly JMethod getPublicKey_mid2 = clazz.GetMethod("getPublicKey", "()Ljava/security/PublicKey;");
        static readonly JMethod setInfo_mid3 = clazz.GetMethod("setInfo", "(Ljava/lang/String;)V");
        static readonly JMethod getInfo_mid4 = clazz.GetMethod("getInfo", "()Ljava/lang/String;");
        static readonly JMethod getScope_mid5 = clazz.GetMethod("getScope", "()Ljava/security/IdentityScope;");
        static readonly JMethod addCertificate_mid6 = clazz.GetMethod("addCertificate", "(Ljava/security/Certificate;)V");
        static readonly JMethod certificates_mid7 = clazz.GetMethod("certificates", "()[Ljava/security/Certificate;");
        static readonly JMethod removeCertificate_mid8 = clazz.GetMethod("removeCertificate", "(Ljava/security/Certificate;)V");
        static readonly JMethod setPublicKey_mid9 = clazz.GetMethod("setPublicKey", "(Ljava/security/PublicKey;)V");
        static readonly JMethod equals_mid10 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        static readonly JMethod toString_mid11 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        static readonly JMethod hashCode_mid12 = clazz.GetMethod("hashCode", "()I");

        public Identity(global::java.lang.String arg0) : base(ctor0, arg0)
        {
        }
        public Identity(global::java.lang.String arg0, IdentityScope arg1) : base(ctor1, arg0, arg1)
        {
        }
        /// <summary>
        /// Lets a subclass supply its own Java constructor handle; Signer's constructors route
        /// through here, so the Java constructor that runs is the subclass's rather than
        /// Identity's.
        /// </summary>
        protected Identity(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Takes an existing JObject instead of a constructor handle; SignerJNIImpl reaches this
        /// constructor through Signer to wrap references that come back from Java.
        /// </summary>
        public Identity(JObject other) : base(other)
        {
        }
        /// <summary>
        /// The new modifier hides the inherited static JClass, so each wrapper class reports its
        /// own Java class; Identity.JClass and Signer.JClass return different handles.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public virtual global::java.lang.String toString(bool arg0)
        {
            global::java.lang.String jresult = new global::java.lang.String(toString_mid0.CallObject(this, (object)arg0));
            return jresult;
        }
        public global::java.lang.String getName()
        {
            global::java.lang.String jresult = new global::java.lang.String(getName_mid1.CallObject(this));
            return jresult;
        }
        public virtual PublicKey getPublicKey()
        {
            // Whatever concrete key class Java returns, the result is wrapped in PublicKeyJNIImpl,
            // so callers see it through the PublicKey interface.
            PublicKeyJNIImpl jresult = new PublicKeyJNIImpl(getPublicKey_mid2.CallObject(this));
            return (PublicKey)jresult;
        }
        public virtual void setInfo(global::java.lang.String arg0)
        {
            setInfo_mid3.CallVoid(this, arg0);
        }
        public virtual global::java.lang.String getInfo()
        {
            global::java.lang.String jresult = new global::java.lang.String(getInfo_mid4.CallObject(this));
            return jresult;
        }
        public IdentityScope getScope()
        {
            IdentityScopeJNIImpl jresult = new IdentityScopeJNIImpl(getScope_mid5.CallObject(this));
            return (IdentityScope)jresult;
        }
        public virtual void addCertificate(Certificate arg0)
        {
            addCertificate_mid6.CallVoid(this, arg0);
        }
        public virtual Certificate[] certificates()
        {
            // The leading [ in the descriptor marks an array of Certificate; it is wrapped in
            // JObjectArray, and its Elements are cast to a CertificateJNIImpl array returned as
            // Certificate[].
            JObjectArray jarr = new JObjectArray(certificates_mid7.CallObject(this));
            return (CertificateJNIImpl[])jarr.Elements;
        }
        public virtual void removeCertificate(Certificate arg0)
        {
            removeCertificate_mid8.CallVoid(this, arg0);
        }
        public virtual void setPublicKey(PublicKey arg0)
        {
            setPublicKey_mid9.CallVoid(this, arg0);
        }
        /// <summary>
        /// Sealed, so no subclass can replace the forwarded Java equality; the argument is passed
        /// as given and the Java boolean is returned directly.
        /// </summary>
        public sealed override bool equals(global::java.lang.Object arg0)
        {
            bool jresult = equals_mid10.CallBoolean(this, arg0);
            return jresult;
        }
        public override global::java.lang.String toString()
        {
            global::java.lang.String jresult = new global::java.lang.String(toString_mid11.CallObject(this));
            return jresult;
        }
        public override int hashCode()
        {
            int jresult = hashCode_mid12.CallInt(this);
            return jresult;
        }
    }
    public abstract class Signer : Identity
    {
        static readonly JClass clazz = JClass.ForName("java/security/Signer");
        /// <summary>
        /// Here ctor0 is the (String, IdentityScope) constructor and ctor1 the (String) one, the
        /// reverse of Identity's numbering, so the index says nothing about arity.
        /// </summary>
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/security/IdentityScope;)V");
        static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        static readonly JMethod getPrivateKey_mid0 = clazz.GetMethod("getPrivateKey", "()Ljava/security/PrivateKey;");
        static readonly JMethod setKeyPair_mid1 = clazz.GetMethod("setKeyPair", "(Ljava/security/KeyPair;)V");
        static readonly JMethod toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        /// <summary>
        /// With three arguments this binds to Identity's protected (JConstructor, params object[])
        /// constructor, not to its public (String, IdentityScope) one, so Signer's own Java
        /// constructor is the one used.
        /// </summary>
        public Signer(global::java.lang.String arg0, IdentityScope arg1) : base(ctor0, arg0, arg1)
        {
        }
        public Signer(global::java.lang.String arg0) : base(ctor1, arg0)
        {
        }
        protected Signer(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public Signer(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public virtual PrivateKey getPrivateKey()
        {
            PrivateKeyJNIImpl jresult = new PrivateKeyJNIImpl(getPrivateKey_mid0.CallObject(this));
            return (PrivateKey)jresult;
        }
        public void setKeyPair(KeyPair arg0)
        {
            setKeyPair_mid1.CallVoid(this, arg0);
        }
        public override global::java.lang.String toString()
        {
            global::java.lang.String jresult = new global::java.lang.String(toString_mid2.CallObject(this));
            return jresult;
        }
    }
}
