<Assembly: NUnit.Framework.Apartment(System.Threading.ApartmentState.STA)>
