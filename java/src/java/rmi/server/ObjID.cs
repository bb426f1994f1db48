/*
 * Wraps the Java class java/rmi/server/ObjID. The static constructor resolves two constructors and
 * five methods once. Instance methods call Java on the wrapped object, and the static read calls
 * Java with no receiver and wraps the result as a new ObjID. Equality, hashing and text form are
 * all decided on the Java side.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.rmi.server
{    
    public sealed class ObjID : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
                
        /// <summary>
        /// These three constants are fixed C# values, not read from the Java class. They match Java
        /// only as long as the literals here do.
        /// </summary>
        public static readonly int REGISTRY_ID = 0;
        public static readonly int ACTIVATOR_ID = 1;
        public static readonly int DGC_ID = 2;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod write_mid0;
        private static readonly JMethod read_mid1;
        private static readonly JMethod equals_mid2;
        private static readonly JMethod toString_mid3;
        private static readonly JMethod hashCode_mid4;
        
        static ObjID()
        {   
            clazz = JClass.ForName("java/rmi/server/ObjID");
            
            // ctor0 takes one int and ctor1 takes no arguments, per their descriptors.
            ctor0 = clazz.GetConstructor("(I)V");
            ctor1 = clazz.GetConstructor("()V");
            write_mid0 = clazz.GetMethod("write", "(Ljava/io/ObjectOutput;)V");
            // read is resolved as a static method and write as an instance method; together they
            // move an ObjID to and from an object stream.
            read_mid1 = clazz.GetStaticMethod("read", "(Ljava/io/ObjectInput;)Ljava/rmi/server/ObjID;");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// The int is boxed into the params array and handed to the Java constructor that takes one
        /// int.
        /// </summary>
        public ObjID(int arg0) : base (ctor0, arg0)
        {   
        }
        public ObjID() : base (ctor1, new object[] {})
        {   
        }
        protected ObjID(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public ObjID(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Writes this ID to the given Java ObjectOutput through the Java write method.
        /// </summary>
        public void write(global::java.io.ObjectOutput arg0){
            write_mid0.CallVoid(this, new object[] { arg0});
        }
        
        /// <summary>
        /// Calls the static Java read with a null target and wraps the returned reference in a new
        /// ObjID.
        /// </summary>
        public static ObjID read(global::java.io.ObjectInput arg0){
            ObjID __ret = new ObjID(read_mid1.CallObject((JObject) null, new object[] { arg0}));
            return __ret;
        }
        
        /// <summary>
        /// Equality is decided by Java, not by C# reference identity, so two distinct wrappers
        /// around equal Java IDs compare as equal here.
        /// </summary>
        public override bool equals(global::java.lang.Object arg0){
            bool __ret = equals_mid2.CallBoolean(this, new object[] {
                arg0});
            return __ret;
        }
        
        public override java.lang.String toString(){
            global::java.lang.String __ret = new global::java.lang.String(toString_mid3.CallObject(this, new object[] {}));
            return __ret;
        }
        
        /// <summary>
        /// Returns the Java hash code, which keeps it consistent with the Java-side equals used
        /// above.
        /// </summary>
        public override int hashCode(){
            int __ret = hashCode_mid4.CallInt(this, new object[] {});
            return __ret;
        }
    }
}
