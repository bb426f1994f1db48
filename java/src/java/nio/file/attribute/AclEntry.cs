/*
 * Exposes Java's AclEntry and its nested Builder through JNI. Each class resolves its own Java
 * class and method IDs in its static constructor. Every C# method invokes one ID and wraps any
 * returned reference in a C# type: Set results in SetJNIImpl, the principal in
 * UserPrincipalJNIImpl, and builders in Builder. An entry is built by calling newBuilder, chaining
 * setters, then calling build; each step returns a new C# wrapper around the reference Java
 * returns. Equality, hashing and text all come from the Java object.
 */
using Caffeine.Jni;
using java.lang;
using java.util;

namespace java.nio.@file.attribute {
	public sealed class AclEntry : Object {
		private static readonly JClass clazz;
		private static readonly JMethod type_mid0;
		private static readonly JMethod flags_mid1;
		private static readonly JMethod permissions_mid2;
		private static readonly JMethod principal_mid3;
		private static readonly JMethod newBuilder_mid4;
		private static readonly JMethod newBuilder_mid5;
		private static readonly JMethod equals_mid6;
		private static readonly JMethod toString_mid7;
		private static readonly JMethod hashCode_mid8;
		
		static AclEntry() {
			clazz = JClass.ForName("java/nio/file/attribute/AclEntry");
			type_mid0 = clazz.GetMethod("type", "()Ljava/nio/file/attribute/AclEntryType;");
			flags_mid1 = clazz.GetMethod("flags", "()Ljava/util/Set;");
			permissions_mid2 = clazz.GetMethod("permissions", "()Ljava/util/Set;");
			principal_mid3 = clazz.GetMethod("principal", "()Ljava/nio/file/attribute/UserPrincipal;");
			// Both newBuilder overloads are static, so they are resolved with GetStaticMethod and
			// called with a null receiver; this one also takes an existing entry as its argument.
			newBuilder_mid4 = clazz.GetStaticMethod("newBuilder", "(Ljava/nio/file/attribute/AclEntry;)Ljava/nio/file/attribute/AclEntry$Builder;");
			newBuilder_mid5 = clazz.GetStaticMethod("newBuilder", "()Ljava/nio/file/attribute/AclEntry$Builder;");
			equals_mid6 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
		}
		
		protected AclEntry(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public AclEntry (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }

		/// <summary>
		/// Each call creates a new AclEntryType wrapper around the reference Java returns.
		/// </summary>
		public AclEntryType type() {
			var __return = new AclEntryType(type_mid0.CallObject((JObject) this));
			return __return;
		}
		
		/// <summary>
		/// flags and permissions both return the Set interface, wrapped in SetJNIImpl; their
		/// elements are not converted here.
		/// </summary>
		public Set flags() {
			var __return = new SetJNIImpl(flags_mid1.CallObject((JObject) this));
			return __return;
		}
		
		public Set permissions() {
			var __return = new SetJNIImpl(permissions_mid2.CallObject((JObject) this));
			return __return;
		}
		
		public UserPrincipal principal() {
			var __return = new UserPrincipalJNIImpl(principal_mid3.CallObject((JObject) this));
			return __return;
		}
		
		public static Builder newBuilder(AclEntry arg0) {
			var __return = new Builder(newBuilder_mid4.CallObject(null, arg0));
			return __return;
		}
		
		public static Builder newBuilder() {
			var __return = new Builder(newBuilder_mid5.CallObject(null));
			return __return;
		}
		
		/// <summary>
		/// These overrides route equals, toString and hashCode through Java, so two wrappers of
		/// equal Java entries compare equal and give the same hash.
		/// </summary>
		public override bool equals(Object arg0) {
			var __return = equals_mid6.CallBoolean((JObject) this, arg0);
			return __return;
		}
		
		public override String toString() {
			var __return = new String(toString_mid7.CallObject((JObject) this));
			return __return;
		}
		
		public override int hashCode() {
			var __return = hashCode_mid8.CallInt((JObject) this);
			return __return;
		}
		
		/// <summary>
		/// Builder declares its own clazz, which hides the outer one; the "$" in its JNI name marks
		/// a nested Java class.
		/// </summary>
		public sealed class Builder : Object {
			private static readonly JClass clazz;
			private static readonly JMethod build_mid0;
			private static readonly JMethod setType_mid1;
			private static readonly JMethod setPrincipal_mid2;
			private static readonly JMethod setFlags_mid3;
			private static readonly JMethod setFlags_mid4;
			private static readonly JMethod setPermissions_mid5;
			private static readonly JMethod setPermissions_mid6;
			
			static Builder() {
				clazz = JClass.ForName("java/nio/file/attribute/AclEntry$Builder");
				build_mid0 = clazz.GetMethod("build", "()Ljava/nio/file/attribute/AclEntry;");
				// Every setter signature returns AclEntry$Builder, so each C# setter wraps its
				// result in a new Builder.
				setType_mid1 = clazz.GetMethod("setType", "(Ljava/nio/file/attribute/AclEntryType;)Ljava/nio/file/attribute/AclEntry$Builder;");
				setPrincipal_mid2 = clazz.GetMethod("setPrincipal", "(Ljava/nio/file/attribute/UserPrincipal;)Ljava/nio/file/attribute/AclEntry$Builder;");
				// setFlags and setPermissions each have an array overload and a Set overload, told
				// apart by JNI signature here and by parameter type in C#.
				setFlags_mid3 = clazz.GetMethod("setFlags", "([Ljava/nio/file/attribute/AclEntryFlag;)Ljava/nio/file/attribute/AclEntry$Builder;");
				setFlags_mid4 = clazz.GetMethod("setFlags", "(Ljava/util/Set;)Ljava/nio/file/attribute/AclEntry$Builder;");
				setPermissions_mid5 = clazz.GetMethod("setPermissions", "([Ljava/nio/file/attribute/AclEntryPermission;)Ljava/nio/file/attribute/AclEntry$Builder;");
				setPermissions_mid6 = clazz.GetMethod("setPermissions", "(Ljava/util/Set;)Ljava/nio/file/attribute/AclEntry$Builder;");
			}
			
			protected Builder(JConstructor ctr, params object[] args) : base(ctr, args) {}

			public Builder (JObject other) : base (other) {}

			public static JClass JClass { get => clazz; }

			/// <summary>
			/// Wraps the AclEntry that Java builds from this builder's settings in a new C#
			/// AclEntry.
			/// </summary>
			public AclEntry build() {
				var __return = new AclEntry(build_mid0.CallObject((JObject) this));
				return __return;
			}
			
			public Builder setType(AclEntryType arg0) {
				// The result is a new C# Builder even when Java returns the same builder, so the
				// chained wrapper and the original can refer to one Java builder.
				var __return = new Builder(setType_mid1.CallObject((JObject) this, arg0));
				return __return;
			}
			
			public Builder setPrincipal(UserPrincipal arg0) {
				var __return = new Builder(setPrincipal_mid2.CallObject((JObject) this, arg0));
				return __return;
			}
			
			/// <summary>
			/// The C# array is passed as the AclEntryFlag array parameter in the JNI signature.
			/// </summary>
			public Builder setFlags(AclEntryFlag[] arg0) {
				var __return = new Builder(setFlags_mid3.CallObject((JObject) this, arg0));
				return __return;
			}
			
			public Builder setFlags(Set arg0) {
				var __return = new Builder(setFlags_mid4.CallObject((JObject) this, arg0));
				return __return;
			}
			
			public Builder setPermissions(AclEntryPermission[] arg0) {
				var __return = new Builder(setPermissions_mid5.CallObject((JObject) this, arg0));
				return __return;
			}
			
			public Builder setPermissions(Set arg0) {
				var __return = new Builder(setPermissions_mid6.CallObject((JObject) this, arg0));
				return __return;
			}
		}
	}
}
