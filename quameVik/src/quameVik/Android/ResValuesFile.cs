/*
 * Collects the resources of one type under one configuration and maps them to an Android values
 * file path. Constructed with non-null package, type and config, it accumulates resources without
 * duplicates. For a resource, it reports whether that resource is synthesized relative to this
 * file's type and package.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace quameVik.Android
{
	public class ResValuesFile
	{
		private ResPackage package;

		private ResType type;

		private ResConfig config;

		private List<ResResource> resources;

		public ResValuesFile(ResPackage pkg, ResType type, ResConfig config)
		{
			this.resources = new List<ResResource>();
			if (pkg == null)
			{
				throw new ArgumentNullException("pkg");
			}
			if (type == null)
			{
				throw new ArgumentNullException("type");
			}
			if (config == null)
			{
				throw new ArgumentNullException("config");
			}
			this.package = pkg;
			this.type = type;
			this.config = config;
		}

		/// <summary>
		/// For a type name "string": with the default config the path is "res/values/strings.xml";
		/// if config.toString() returned "en", it becomes "res/values-en/strings.xml".
		/// </summary>
		public string getPath()
		{
			string folder = "values";
			if (!this.config.isDefault())
			{
				folder = "values-" + this.config.toString();
			}
			return string.Concat(new string[]
			{
				"res/",
				folder,
				"/",
				this.type.getTypeName(),
				"s.xml"
			});
		}

		/// <summary>
		/// Returns a copy, so callers cannot change the internal list.
		/// </summary>
		public List<ResResource> listResources()
		{
			return new List<ResResource>(this.resources);
		}

		public ResType getType()
		{
			return this.type;
		}

		public ResConfig getConfig()
		{
			return this.config;
		}

		/// <summary>
		/// Returns true when the type is synthesized or belongs to a framework package. Otherwise,
		/// it returns true only when the resource's package id differs from the type's package id.
		/// </summary>
		public bool isSynthesized(ResResource res)
		{
			if (res == null)
			{
				throw new ArgumentNullException("res");
			}
			if (this.type.isSynthesized())
			{
				return true;
			}
			ResPackage resPackage = this.type.getResPackage();
			if (resPackage.isFrameworkPackage())
			{
				return true;
			}
			bool samePackage = resPackage.getId() == res.getResPackage().getId();
			return !samePackage;
		}

		public void addResource(ResResource res)
		{
			if (res == null)
			{
				throw new ArgumentNullException("res");
			}
			// Contains decides duplicates through ResResource's Equals, so an equal resource is
			// added only once.
			if (!this.resources.Contains(res))
			{
				this.resources.Add(res);
			}
		}

		/// <summary>
		/// Files match on config, type and resource count only, not on which resources they hold.
		/// Being lowercase, this and hashCode do not override Equals or GetHashCode, so .NET
		/// collections ignore them.
		/// </summary>
		public bool equals(object obj)
		{
			if (this == obj)
			{
				return true;
			}
			if (obj == null)
			{
				return false;
			}
			if (base.GetType() != obj.GetType())
			{
				return false;
			}
			ResValuesFile other = (ResValuesFile)obj;
			if (this.config == null)
			{
				if (other.config != null)
				{
					return false;
				}
			}
			else if (!this.config.equals(other.config))
			{
				return false;
			}
			if (this.type == null)
			{
				if (other.type != null)
				{
					return false;
				}
			}
			else if (!this.type.equals(other.type))
			{
				return false;
			}
			return this.resources.Count == other.resources.Count;
		}

		public int hashCode()
		{
			int configHash = (this.config != null) ? this.config.GetHashCode() : 0;
			int typeHash = (this.type != null) ? this.type.GetHashCode() : 0;
			// Example: configHash 1 and typeHash 2 give 2 + 32 * 31 = 994.
			int result = typeHash + (configHash + 31) * 31;
			return result;
		}
	}
}
