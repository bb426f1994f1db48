using System;
using System.Collections.Generic;

namespace java.nio.file.attribute
{
    /// <summary>
    /// Implements java/nio/file/attribute/UserDefinedFileAttributeView interface
    /// </summary>
    public sealed class UserDefinedFileAttributeViewJNIImpl : java.lang.Object, UserDefinedFileAttributeView
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the name_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod name_mid0;
        /// <summary>
        /// Internal reference to the size_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod size_mid1;
        /// <summary>
        /// Internal reference to the write_mid2 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod write_mid2;
        /// <summary>
        /// Internal reference to the list_mid3 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod list_mid3;
        /// <summary>
        /// Internal reference to the delete_mid4 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod delete_mid4;
        /// <summary>
        /// Internal reference to the read_mid5 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod read_mid5;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static UserDefinedFileAttributeViewJNIImpl()
        {
            // Methods are looked up on the interface so that calls reach whatever concrete view
            // object was wrapped.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/UserDefinedFileAttributeView");
            
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            // size returns a Java int, so the value is read with CallInt and fits a C# int.
            size_mid1 = clazz.GetMethod("size", "(Ljava/lang/String;)I");
            // write and read both take the attribute name followed by the buffer, in that order,
            // as the descriptor requires.
            write_mid2 = clazz.GetMethod("write", "(Ljava/lang/String;Ljava/nio/ByteBuffer;)I");
            list_mid3 = clazz.GetMethod("list", "()Ljava/util/List;");
            delete_mid4 = clazz.GetMethod("delete", "(Ljava/lang/String;)V");
            read_mid5 = clazz.GetMethod("read", "(Ljava/lang/String;Ljava/nio/ByteBuffer;)I");
            
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public UserDefinedFileAttributeViewJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass
        { 
            get { return clazz; }
        }
        
        public java.lang.String name()
        {
            java.lang.String __return_val = new java.lang.String(name_mid0.CallObject(this));
            return __return_val;
        }
        
        public int size(java.lang.String arg0)
        {
            // Returns the attribute size reported by the Java view for the given name.
            int __return_val = size_mid1.CallInt(this, arg0);
            return __return_val;
        }
        
        public int write(java.lang.String arg0, java.nio.ByteBuffer arg1)
        {
            // The return value is the count reported by Java for the write; the buffer itself is
            // changed on the Java side.
            int __return_val = write_mid2.CallInt(this, arg0, arg1);
            return __return_val;
        }
        
        public java.util.List list()
        {
            // The Java list is wrapped as ListJNIImpl, so its elements stay Java objects and are
            // not copied into .NET.
            java.util.List __return_val = new java.util.ListJNIImpl(list_mid3.CallObject(this));
            return __return_val;
        }
        
        public void delete(java.lang.String arg0)
        {
            delete_mid4.CallVoid(this, arg0);
        }
        
        public int read(java.lang.String arg0, java.nio.ByteBuffer arg1)
        {
            // Returns the count from Java; the data lands in the passed buffer rather than in the
            // return value.
            int __return_val = read_mid5.CallInt(this, arg0, arg1);
            return __return_val;
        }
        
    }
}
