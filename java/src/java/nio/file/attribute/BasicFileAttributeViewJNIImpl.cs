/*
 * Wraps any Java object that implements java/nio/file/attribute/BasicFileAttributeView. The static
 * constructor resolves name, readAttributes and setTimes once. The C# methods forward to those ids
 * on the wrapped object. readAttributes wraps its result in BasicFileAttributesJNIImpl, so callers
 * reach the attribute values through another wrapper.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.file.attribute
{    
    public sealed class BasicFileAttributeViewJNIImpl : java.lang.Object, BasicFileAttributeView
    {
        private static readonly JClass clazz;
                
        private static readonly JMethod name_mid0;
        private static readonly JMethod readAttributes_mid1;
        private static readonly JMethod setTimes_mid2;
        
        static BasicFileAttributeViewJNIImpl()
        {   
            clazz = JClass.ForName("java/nio/file/attribute/BasicFileAttributeView");
            
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            // readAttributes takes no arguments and returns a BasicFileAttributes object.
            readAttributes_mid1 = clazz.GetMethod("readAttributes", "()Ljava/nio/file/attribute/BasicFileAttributes;");
            // setTimes takes three FileTime values and returns void.
            setTimes_mid2 = clazz.GetMethod("setTimes", "(Ljava/nio/file/attribute/FileTime;Ljava/nio/file/attribute/FileTime;Ljava/nio/file/attribute/FileTime;)V");
        }

        public BasicFileAttributeViewJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        public global::java.lang.String name(){
            global::java.lang.String __ret = new global::java.lang.String(name_mid0.CallObject(this, new object[] {
                }));
            return __ret;
        }
        
        /// <summary>
        /// The returned Java attributes object is wrapped in BasicFileAttributesJNIImpl, the
        /// concrete wrapper that backs the declared return type.
        /// </summary>
        public BasicFileAttributes readAttributes(){
            global::java.nio.file.attribute.BasicFileAttributes __ret = 
                new global::java.nio.file.attribute.BasicFileAttributesJNIImpl(readAttributes_mid1.CallObject(this, new object[] {
                    }));
            return __ret;
        }
        
        /// <summary>
        /// Forwards the three times in order. The Java method reads them as last-modified,
        /// last-access and creation time, so swapping the arguments sets the wrong times.
        /// </summary>
        public void setTimes(FileTime arg0, FileTime arg1, FileTime arg2){
            setTimes_mid2.CallVoid(this, new object[] { arg0, arg1, arg2});
        }
    }
}
