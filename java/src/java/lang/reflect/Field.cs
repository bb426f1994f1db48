using Caffeine.Jni;

namespace java.lang.reflect {
	public sealed class Field:AccessibleObject,Member {
		/// <summary>
		/// Class handle for java/lang/reflect/Field, which the static JClass property also returns.
		/// That property hides the base class's property of the same name.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JMethod get_mid0;
		private static readonly JMethod getModifiers_mid1;
		private static readonly JMethod getBoolean_mid2;
		private static readonly JMethod getByte_mid3;
		private static readonly JMethod getShort_mid4;
		private static readonly JMethod getChar_mid5;
		private static readonly JMethod getInt_mid6;
		private static readonly JMethod getLong_mid7;
		private static readonly JMethod getFloat_mid8;
		private static readonly JMethod getDouble_mid9;
		private static readonly JMethod getName_mid10;
		private static readonly JMethod getDeclaringClass_mid11;
		private static readonly JMethod isSynthetic_mid12;
		private static readonly JMethod getGenericType_mid13;
		private static readonly JMethod getType_mid14;
		private static readonly JMethod isEnumConstant_mid15;
		private static readonly JMethod set_mid16;
		private static readonly JMethod setBoolean_mid17;
		private static readonly JMethod setByte_mid18;
		private static readonly JMethod setChar_mid19;
		private static readonly JMethod setDouble_mid20;
		private static readonly JMethod setFloat_mid21;
		private static readonly JMethod setInt_mid22;
		private static readonly JMethod setLong_mid23;
		private static readonly JMethod setShort_mid24;
		private static readonly JMethod toGenericString_mid25;
		private static readonly JMethod equals_mid26;
		private static readonly JMethod toString_mid27;
		private static readonly JMethod hashCode_mid28;
		private static readonly JMethod getAnnotation_mid29;
		private static readonly JMethod getDeclaredAnnotations_mid30;
		/// <summary>
		/// Runs once, before the type is first used. The descriptors choose between overloads: for
		/// example, (Ljava/lang/Object;J)V selects the setter that takes an Object and a long and
		/// returns void.
		/// </summary>
		static Field() {
			clazz=JClass.ForName("java/lang/reflect/Field");
			get_mid0=clazz.GetMethod("get","(Ljava/lang/Object;)Ljava/lang/Object;");
			getModifiers_mid1=clazz.GetMethod("getModifiers","()I");
			getBoolean_mid2=clazz.GetMethod("getBoolean","(Ljava/lang/Object;)Z");
			getByte_mid3=clazz.GetMethod("getByte","(Ljava/lang/Object;)B");
			getShort_mid4=clazz.GetMethod("getShort","(Ljava/lang/Object;)S");
			getChar_mid5=clazz.GetMethod("getChar","(Ljava/lang/Object;)C");
			getInt_mid6=clazz.GetMethod("getInt","(Ljava/lang/Object;)I");
			getLong_mid7=clazz.GetMethod("getLong","(Ljava/lang/Object;)J");
			getFloat_mid8=clazz.GetMethod("getFloat","(Ljava/lang/Object;)F");
			getDouble_mid9=clazz.GetMethod("getDouble","(Ljava/lang/Object;)D");
			getName_mid10=clazz.GetMethod("getName","()Ljava/lang/String;");
			getDeclaringClass_mid11=clazz.GetMethod("getDeclaringClass","()Ljava/lang/Class;");
			isSynthetic_mid12=clazz.GetMethod("isSynthetic","()Z");
			getGenericType_mid13=clazz.GetMethod("getGenericType","()Ljava/lang/reflect/Type;");
			getType_mid14=clazz.GetMethod("getType","()Ljava/lang/Class;");
			isEnumConstant_mid15=clazz.GetMethod("isEnumConstant","()Z");
			set_mid16=clazz.GetMethod("set","(Ljava/lang/Object;Ljava/lang/Object;)V");
			setBoolean_mid17=clazz.GetMethod("setBoolean","(Ljava/lang/Object;Z)V");
			setByte_mid18=clazz.GetMethod("setByte","(Ljava/lang/Object;B)V");
			setChar_mid19=clazz.GetMethod("setChar","(Ljava/lang/Object;C)V");
			setDouble_mid20=clazz.GetMethod("setDouble","(Ljava/lang/Object;D)V");
			setFloat_mid21=clazz.GetMethod("setFloat","(Ljava/lang/Object;F)V");
			setInt_mid22=clazz.GetMethod("setInt","(Ljava/lang/Object;I)V");
			setLong_mid23=clazz.GetMethod("setLong","(Ljava/lang/Object;J)V");
			setShort_mid24=clazz.GetMethod("setShort","(Ljava/lang/Object;S)V");
			toGenericString_mid25=clazz.GetMethod("toGenericString","()Ljava/lang/String;");
			equals_mid26=clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
			toString_mid27=clazz.GetMethod("toString","()Ljava/lang/String;");
			hashCode_mid28=clazz.GetMethod("hashCode","()I");
			getAnnotation_mid29=clazz.GetMethod("getAnnotation","(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
			getDeclaredAnnotations_mid30=clazz.GetMethod("getDeclaredAnnotations","()[Ljava/lang/annotation/Annotation;");
		}
		protected Field(JConstructor ctr,params object[] args):base(ctr,args) {
		}
		public Field(JObject other):base(other) {
		}
		public static new JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Calls Java's Field.get on arg0. Java boxes primitive field values and ignores arg0 for
		/// static fields. The result is wrapped in a plain Object wrapper.
		/// </summary>
		public java.lang.Object get(java.lang.Object arg0) {
			return new java.lang.Object(get_mid0.CallObject(this,arg0));
		}
		/// <summary>
		/// Returns Java's modifier bitmask unchanged. With java.lang.reflect.Modifier values, a
		/// public static field gives 1 | 8 = 9.
		/// </summary>
		public int getModifiers() {
			return getModifiers_mid1.CallInt(this);
		}
		/// <summary>
		/// The typed getters pass arg0 as the target object and return the JNI primitive directly,
		/// so no wrapper is allocated.
		/// </summary>
		public bool getBoolean(java.lang.Object arg0) {
			return getBoolean_mid2.CallBoolean(this,arg0);
		}
		/// <summary>
		/// Java byte is signed, so the result comes back as sbyte, in the range -128 to 127.
		/// </summary>
		public sbyte getByte(java.lang.Object arg0) {
			return getByte_mid3.CallByte(this,arg0);
		}
		public short getShort(java.lang.Object arg0) {
			return getShort_mid4.CallShort(this,arg0);
		}
		/// <summary>
		/// A Java char is a 16-bit UTF-16 code unit, which is the same size and meaning as a C#
		/// char.
		/// </summary>
		public char getChar(java.lang.Object arg0) {
			return getChar_mid5.CallChar(this,arg0);
		}
		public int getInt(java.lang.Object arg0) {
			return getInt_mid6.CallInt(this,arg0);
		}
		public long getLong(java.lang.Object arg0) {
			return getLong_mid7.CallLong(this,arg0);
		}
		public float getFloat(java.lang.Object arg0) {
			return getFloat_mid8.CallFloat(this,arg0);
		}
		public double getDouble(java.lang.Object arg0) {
			return getDouble_mid9.CallDouble(this,arg0);
		}
		/// <summary>
		/// Each call wraps the returned string handle in a new String wrapper.
		/// </summary>
		public java.lang.String getName() {
			return new java.lang.String(getName_mid10.CallObject(this));
		}
		/// <summary>
		/// getDeclaringClass and getType both wrap their result in java.lang.Class. getType gives
		/// the erased declared type, and getGenericType gives the generic form.
		/// </summary>
		public java.lang.Class getDeclaringClass() {
			return new java.lang.Class(getDeclaringClass_mid11.CallObject(this));
		}
		public bool isSynthetic() {
			return isSynthetic_mid12.CallBoolean(this);
		}
		/// <summary>
		/// Type is a Java interface, so the result is wrapped in TypeJNIImpl, the wrapper that
		/// implements it.
		/// </summary>
		public java.lang.reflect.Type getGenericType() {
			return new java.lang.reflect.TypeJNIImpl(getGenericType_mid13.CallObject(this));
		}
		public java.lang.Class getType() {
			return new java.lang.Class(getType_mid14.CallObject(this));
		}
		public bool isEnumConstant() {
			return isEnumConstant_mid15.CallBoolean(this);
		}
		/// <summary>
		/// Writes arg1 into the field of arg0. For primitive fields, Java unboxes arg1 before
		/// storing it.
		/// </summary>
		public void set(java.lang.Object arg0,java.lang.Object arg1) {
			set_mid16.CallVoid(this,arg0,arg1);
		}
		/// <summary>
		/// The typed setters send arg1 as the JNI primitive named after the Object in the
		/// descriptor. For example, setInt uses (Ljava/lang/Object;I)V.
		/// </summary>
		public void setBoolean(java.lang.Object arg0,bool arg1) {
			setBoolean_mid17.CallVoid(this,arg0,arg1);
		}
		public void setByte(java.lang.Object arg0,byte arg1) {
			setByte_mid18.CallVoid(this,arg0,arg1);
		}
		public void setChar(java.lang.Object arg0,char arg1) {
			setChar_mid19.CallVoid(this,arg0,arg1);
		}
		public void setDouble(java.lang.Object arg0,double arg1) {
			setDouble_mid20.CallVoid(this,arg0,arg1);
		}
		public void setFloat(java.lang.Object arg0,float arg1) {
			setFloat_mid21.CallVoid(this,arg0,arg1);
		}
		public void setInt(java.lang.Object arg0,int arg1) {
			setInt_mid22.CallVoid(this,arg0,arg1);
		}
		public void setLong(java.lang.Object arg0,long arg1) {
			setLong_mid23.CallVoid(this,arg0,arg1);
		}
		public void setShort(java.lang.Object arg0,short arg1) {
			setShort_mid24.CallVoid(this,arg0,arg1);
		}
		/// <summary>
		/// The Java result includes generic type parameters, which toString leaves out.
		/// </summary>
		public java.lang.String toGenericString() {
			return new java.lang.String(toGenericString_mid25.CallObject(this));
		}
		/// <summary>
		/// equals, toString and hashCode call the Java Field implementations of these methods.
		/// </summary>
		public override bool equals(java.lang.Object arg0) {
			return equals_mid26.CallBoolean(this,arg0);
		}
		public override java.lang.String toString() {
			return new java.lang.String(toString_mid27.CallObject(this));
		}
		public override int hashCode() {
			return hashCode_mid28.CallInt(this);
		}
		/// <summary>
		/// arg0 is the annotation class to look for, and the result is wrapped in
		/// AnnotationJNIImpl.
		/// </summary>
		public override java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0) {
			return new java.lang.annotation.AnnotationJNIImpl(getAnnotation_mid29.CallObject(this,arg0));
		}
		public override java.lang.annotation.Annotation[] getDeclaredAnnotations() {
			// The returned array handle is wrapped in JObjectArray and its Elements cast to
			// AnnotationJNIImpl[]. C# array covariance lets that array be returned as
			// Annotation[].
			JObjectArray jbarr=new JObjectArray(getDeclaredAnnotations_mid30.CallObject(this));
			return(java.lang.annotation.AnnotationJNIImpl[])jbarr.Elements;
		}
	}
}
