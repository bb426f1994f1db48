/*
 * Exposes the static methods of the Java class java/lang/Compiler to C#. The static constructor
 * looks up the class and each method handle once. Each public method then forwards its argument
 * through the matching handle, passing null as the target because the methods are static. It
 * returns the Java result as a C# value. The JObject constructor wraps an existing reference, and
 * the protected one passes a constructor handle and arguments to the base.
 */
using Caffeine.Jni;
using System;

namespace java.lang
{
    public sealed class Compiler : Object
    {
        private static readonly JClass clazz;
        private static readonly JMethod command_mid0;
        private static readonly JMethod compileClass_mid1;
        private static readonly JMethod compileClasses_mid2;
        private static readonly JMethod disable_mid3;
        private static readonly JMethod enable_mid4;
            
        
        static Compiler()
        {
            clazz = JClass.ForName(/*NOXLATE*/"java/lang/Compiler");
            // Signatures are JNI descriptors: (Ljava/lang/Object;)Ljava/lang/Object; takes and
            // returns an Object, Z denotes a boolean return, and ()V takes nothing and returns
            // void.
            command_mid0 = clazz.GetStaticMethod(/*NOXLATE*/"command", /*NOXLATE*/"(Ljava/lang/Object;)Ljava/lang/Object;");
            compileClass_mid1 = clazz.GetStaticMethod(/*NOXLATE*/"compileClass", /*NOXLATE*/"(Ljava/lang/Class;)Z");
            compileClasses_mid2 = clazz.GetStaticMethod(/*NOXLATE*/"compileClasses", /*NOXLATE*/"(Ljava/lang/String;)Z");
            disable_mid3 = clazz.GetStaticMethod(/*NOXLATE*/"disable", /*NOXLATE*/"()V");
            enable_mid4 = clazz.GetStaticMethod(/*NOXLATE*/"enable", /*NOXLATE*/"()V");
        }
        protected Compiler(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public Compiler(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public static Object command(Object arg0)
        {
            Object retval;
            // The raw reference returned by the call is wrapped in a new C# Object.
            retval = new Object(command_mid0.CallObject(null, arg0));
            return retval;
        }
        public static bool compileClass(Class arg0)
        {
            bool retval;
            retval = compileClass_mid1.CallBoolean(null, arg0);
            return retval;
        }
        public static bool compileClasses(String arg0)
        {
            bool retval;
            retval = compileClasses_mid2.CallBoolean(null, arg0);
            return retval;
        }
        public static void disable()
        {
            disable_mid3.CallVoid(null);
        }
        public static void enable()
        {
            enable_mid4.CallVoid(null);
        }
    }
}
