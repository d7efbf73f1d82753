Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data.SqlClient
Imports System.Data.Odbc

Partial Public Class Form1
    Inherits Form

#Region "генератор xsd"

    ''' <summary>
    ''' Rebuilds the whole schema and assigns it to xsdMarkup. The VB XML literal creates a new LINQ
    ''' to XML element on every call, so each call replaces the previous tree and no change made to
    ''' it earlier survives.
    ''' </summary>
    Sub Xsd()
        ' Several pattern facets inside one restriction are alternatives, so a value passes if it
        ' matches any one of them. Facets of different kinds still all apply together. In
        ' UnexactDateType the length of 8 must hold and, on top of that, one of the four patterns
        ' must match.
        xsdMarkup = <xsd:schema xmlns="http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0" xmlns:xsd="http://www.w3.org/2001/XMLSchema" targetNamespace="http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0" elementFormDefault="qualified" attributeFormDefault="unqualified">
                        <!--================================================================-->
                        <!--           XSD схема для реестра нотариальных действий-->
                        <!---->
                        <!--Версия 2.1.02-->
                        <!--                                    Разработано в Triasoft-->
                        <!--================================================================-->
                        <!--================================ общие простые типы-->
                        <xsd:simpleType name="DateType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Дата в формате ГГГГ-ММ-ДД (2100-01-01 - 1900-01-01)</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:date">
                                <xsd:minInclusive value="1900-01-01"/>
                                <xsd:maxInclusive value="2100-01-01"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="UnexactDateType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Дата в формате ГГГГММДД, включая неполную дату</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="8"/>
                                <xsd:pattern value="[0]{8}"/>
                                <xsd:pattern value="([1-2]{1}[0-9]{3})[0]{4}"/>
                                <xsd:pattern value="([1-2]{1}[0-9]{3})([0]{1}[1-9]{1}|[1]{1}[0-2]{1})[0]{2}"/>
                                <xsd:pattern value="([1-2]{1}[0-9]{3})([0]{1}[1-9]{1}|[1]{1}[0-2]{1})([0-2]{1}[0-9]{1}|[3]{1}[0-1]{1})"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="FlexDateType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Дата в формате ГГГГ-ММ-ДД с возможностью указания 00 в дне или 00-00 в дне и месяце в случае неполной даты</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="10"/>
                                <xsd:pattern value="([1-2]{1}[0-9]{3})-[0]{2}-[0]{2}"/>
                                <xsd:pattern value="([1-2]{1}[0-9]{3})-([0]{1}[1-9]{1}|[1]{1}[0-2]{1})-[0]{2}"/>
                                <xsd:pattern value="([1-2]{1}[0-9]{3})-([0]{1}[1-9]{1}|[1]{1}[0-2]{1})-([0-2]{1}[0-9]{1}|[3]{1}[0-1]{1})"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="DateTimeType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Дата и время в формате ГГГГ-ММ-ДДTЧЧ:ММ:СС (2100-01-01T00:00:00 - 1900-01-01T00:00:00)</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:dateTime">
                                <xsd:maxInclusive value="2100-01-01T00:00:00 "/>
                                <xsd:minInclusive value="1900-01-01T00:00:00"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="EmailType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Адрес электронной почты</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:normalizedString">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="60"/>
                                <xsd:pattern value="\c+@\c+\.\c+"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="MoneyType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Денежные суммы</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:decimal">
                                <xsd:totalDigits value="15"/>
                                <xsd:fractionDigits value="2"/>
                                <xsd:minInclusive value="0"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-7Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 7 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="7"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-8Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 8 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="8"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-20Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 20 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="20"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-25Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 25 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="25"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-32Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 32 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="32"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-50Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 50 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="50"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-60Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 60 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="60"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-255Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 255 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="255"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-1000Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 1000 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="1000"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-4000Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до 4000 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                                <xsd:maxLength value="4000"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String1-NType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной от 1 до N символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:minLength value="1"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String3Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной 3 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="3"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String8Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной 8 символов</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="8"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="String32Type">
                            <xsd:annotation>
                                <xsd:documentation>Тип Строка длиной 32 символа</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="32"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="PrivatePersonNameType">
                            <xsd:annotation>
                                <xsd:documentation>Тип ФИО русскими буквами, включая пробел, точку, дефис и апостроф</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String1-255Type">
                                <xsd:pattern value="[а-яА-ЯёЁ\s\.\-']+"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="PrivatePersonNameLatType">
                            <xsd:annotation>
                                <xsd:documentation>Тип ФИО латинскими буквами, включая пробел, точку, дефис и апостроф</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String1-255Type">
                                <xsd:pattern value="[a-zA-Z\s\.\-']+"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="DocRegnumType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Реестровый номер документа в реестре нотариальных действий нотариуса</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String1-20Type"/>
                        </xsd:simpleType>
                        <xsd:simpleType name="EISDocRegnumType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Регистрационный номер документа в реестре нотариальных действий ЕИС</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String1-25Type"/>
                        </xsd:simpleType>
                        <xsd:simpleType name="DocIDType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Идентификатор документа</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String32Type">
                                <xsd:pattern value="[a-fA-F0-9]{32}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="MessageIDType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Идентификатор сообщения</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String32Type">
                                <xsd:pattern value="[a-fA-F0-9]{32}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <!--================================ типы для реестра-->
                        <xsd:simpleType name="RegionCodeType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Код региона по ФИАС</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="2"/>
                                <xsd:pattern value="[0-9]{2}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="CountryCodeType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Код страны (из Общероссийского классификатора стран мира)</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="3"/>
                                <xsd:pattern value="[0-9]{3}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="CurrencyCodeType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Символьный код валюты платежа (из Общероссийского классификатора валют)</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="3"/>
                                <xsd:pattern value="[A-Z]{3}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <!--================================ общие сложные типы-->
                        <!--================================ типы для описания адреса-->
                        <xsd:complexType name="AddressRFType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Адрес в РФ (по ФИАС)</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="RegionCode" type="RegionCodeType">
                                    <xsd:annotation>
                                        <xsd:documentation>Код субъекта РФ</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Region" type="String1-60Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Наименование субъекта РФ</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="District" type="String1-60Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Район</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="City" type="String1-60Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Город</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Locality" type="String1-60Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Населенный пункт (село, поселок и т.д.)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Street" type="String1-60Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Улица (проспект, переулок и т.д.)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="House" type="String1-8Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Номер дома (владения)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Building" type="String1-8Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Номер корпуса (строения)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Apartment" type="String1-8Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Номер квартиры (офиса)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <!--================================ типы для описания обратившихся физических лиц-->
                        <xsd:simpleType name="PrivatePersonINNType">
                            <xsd:annotation>
                                <xsd:documentation>Тип ИНН физического лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="12"/>
                                <xsd:pattern value="([0-9]{1}[1-9]{1}|[1-9]{1}[0-9]{1})[0-9]{10}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="PrivatePersonSNILSType">
                            <xsd:annotation>
                                <xsd:documentation>Тип СНИЛС физического лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="11"/>
                                <xsd:pattern value="[0-9]{11}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="PrivatePersonDocumentCodeType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Код документа, удостоверяющего личность (по справочнику СПДУЛ ФНС России)</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="2"/>
                                <xsd:pattern value="[0-9]{2}"/>
                                <xsd:enumeration value="01">
                                    <xsd:annotation>
                                        <xsd:documentation source="Паспорт гражданина СССР"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="02">
                                    <xsd:annotation>
                                        <xsd:documentation source="Загранпаспорт гражданина СССР"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="03">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о рождении"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="04">
                                    <xsd:annotation>
                                        <xsd:documentation source="Удостоверение личности офицера"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="05">
                                    <xsd:annotation>
                                        <xsd:documentation source="Справка об освобождении из места лишения свободы"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="06">
                                    <xsd:annotation>
                                        <xsd:documentation source="Паспорт Минморфлота"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="07">
                                    <xsd:annotation>
                                        <xsd:documentation source="Военный билет"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="08">
                                    <xsd:annotation>
                                        <xsd:documentation source="Временное удостоверение, выданное взамен военного билета"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="09">
                                    <xsd:annotation>
                                        <xsd:documentation source="Дипломатический паспорт"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="10">
                                    <xsd:annotation>
                                        <xsd:documentation source="Паспорт иностранного гражданина"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="11">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о рассмотрении ходатайства о признании лица беженцем на территории Российской Федерации по существу"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="12">
                                    <xsd:annotation>
                                        <xsd:documentation source="Вид на жительство в Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="13">
                                    <xsd:annotation>
                                        <xsd:documentation source="Удостоверение беженца"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="14">
                                    <xsd:annotation>
                                        <xsd:documentation source="Временное удостоверение личности гражданина Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="15">
                                    <xsd:annotation>
                                        <xsd:documentation source="Разрешение на временное проживание в Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="18">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о предоставлении временного убежища на территории Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="21">
                                    <xsd:annotation>
                                        <xsd:documentation source="Паспорт гражданина Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="22">
                                    <xsd:annotation>
                                        <xsd:documentation source="Загранпаспорт гражданина Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="23">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о рождении, выданное уполномоченным органом иностранного государства"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="24">
                                    <xsd:annotation>
                                        <xsd:documentation source="Удостоверение личности военнослужащего Российской Федерации"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="26">
                                    <xsd:annotation>
                                        <xsd:documentation source="Паспорт моряка"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="27">
                                    <xsd:annotation>
                                        <xsd:documentation source="Военный билет офицера запаса"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="60">
                                    <xsd:annotation>
                                        <xsd:documentation source="Документы, подтверждающие факт регистрации по месту жительства (пребывания)"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="61">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о регистрации по месту жительства"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="62">
                                    <xsd:annotation>
                                        <xsd:documentation source="Вид на жительство иностранного гражданина"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="63">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о регистрации по месту пребывания"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="81">
                                    <xsd:annotation>
                                        <xsd:documentation source="Свидетельство о смерти"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                                <xsd:enumeration value="91">
                                    <xsd:annotation>
                                        <xsd:documentation source="Иные документы"/>
                                    </xsd:annotation>
                                </xsd:enumeration>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:complexType name="PrivatePersonDocumentType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Документ, удостоверяющий личность</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="Code" type="PrivatePersonDocumentCodeType">
                                    <xsd:annotation>
                                        <xsd:documentation>Код вида документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Name" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Наименование документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="SeriesNumber" type="String1-25Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Серия и номер документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="IssueDate" type="DateType">
                                    <xsd:annotation>
                                        <xsd:documentation>Дата выдачи документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Issuer" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Наименование органа, выдавшего документ</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="PrivatePersonDetailsType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Основные данные физического лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="Name" type="PrivatePersonNameType">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="NameLat" type="PrivatePersonNameLatType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО иностранного гражданина латинскими буквами</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="BirthDate" type="FlexDateType" minOccurs="1">
                                    <xsd:annotation>
                                        <xsd:documentation>Дата рождения</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:choice minOccurs="1">
                                    <xsd:element name="Address" type="String1-255Type">
                                        <xsd:annotation>
                                            <xsd:documentation>Место жительства одной строкой</xsd:documentation>
                                        </xsd:annotation>
                                    </xsd:element>
                                    <xsd:element name="AddressFIAS" type="AddressRFType">
                                        <xsd:annotation>
                                            <xsd:documentation>Место жительства по ФИАС</xsd:documentation>
                                        </xsd:annotation>
                                    </xsd:element>
                                </xsd:choice>
                                <xsd:element name="PersonDocument" type="PrivatePersonDocumentType">
                                    <xsd:annotation>
                                        <xsd:documentation>Документ, удостоверяющий личность</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="INN" type="PrivatePersonINNType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>ИНН физического лица</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="SNILS" type="PrivatePersonSNILSType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>СНИЛС физического лица</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <!--================================ типы для описания обратившихся юридических лиц-->
                        <xsd:simpleType name="OrganizationOGRNType">
                            <xsd:annotation>
                                <xsd:documentation>Тип ОГРН российской организации</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="13"/>
                                <xsd:pattern value="[0-9]{13}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="OrganizationINNType">
                            <xsd:annotation>
                                <xsd:documentation>Тип ИНН российского юридического лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="xsd:string">
                                <xsd:length value="10"/>
                                <xsd:pattern value="([0-9]{1}[1-9]{1}|[1-9]{1}[0-9]{1})[0-9]{8}"/>
                            </xsd:restriction>
                        </xsd:simpleType>
                        <xsd:simpleType name="ForeignOrganizationINNType">
                            <xsd:annotation>
                                <xsd:documentation>Тип ИНН иностранного юридического лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:restriction base="String1-50Type"/>
                        </xsd:simpleType>
                        <xsd:complexType name="OrganizationDetailsType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Основные данные юридического лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="Name" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Полное наименование юридического лица</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:choice>
                                    <xsd:element name="Russian">
                                        <xsd:complexType>
                                            <xsd:sequence>
                                                <xsd:element name="OGRN" type="OrganizationOGRNType">
                                                    <xsd:annotation>
                                                        <xsd:documentation>ОГРН российского юридического лица</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                                <xsd:element name="INN" type="OrganizationINNType">
                                                    <xsd:annotation>
                                                        <xsd:documentation>ИНН российского юридического лица</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                                <xsd:choice>
                                                    <xsd:element name="Address" type="String1-255Type">
                                                        <xsd:annotation>
                                                            <xsd:documentation>Место нахождения юридического лица одной строкой</xsd:documentation>
                                                        </xsd:annotation>
                                                    </xsd:element>
                                                    <xsd:element name="AddressFIAS" type="AddressRFType">
                                                        <xsd:annotation>
                                                            <xsd:documentation>Место нахождения юридического лица  по ФИАС </xsd:documentation>
                                                        </xsd:annotation>
                                                    </xsd:element>
                                                </xsd:choice>
                                            </xsd:sequence>
                                        </xsd:complexType>
                                    </xsd:element>
                                    <xsd:element name="Foreign">
                                        <xsd:complexType>
                                            <xsd:sequence>
                                                <xsd:element name="RN" type="String1-50Type" minOccurs="0">
                                                    <xsd:annotation>
                                                        <xsd:documentation>Регистрационный номер иностранного юридического лица в стране его регистрации</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                                <xsd:element name="INN" type="String1-50Type" minOccurs="0">
                                                    <xsd:annotation>
                                                        <xsd:documentation>ИНН иностранного юридического лица</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                                <xsd:element name="Address" type="String1-255Type">
                                                    <xsd:annotation>
                                                        <xsd:documentation>Место нахождения юридического лица одной строкой</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                            </xsd:sequence>
                                        </xsd:complexType>
                                    </xsd:element>
                                </xsd:choice>
                            </xsd:sequence>
                        </xsd:complexType>
                        <!--================================ типы для описания обратившихся физических и юридических лиц-->
                        <xsd:complexType name="PersonDetailsType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Основные данные обратившегося лица</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="PersonType" type="String1-50Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Вид обратившегося лица (лицо, от имени или по поручению которого совершено НД, свидетель, переводчик, исполнитель завещания, представитель, рукоприкладчик т.д.)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:choice>
                                    <xsd:element name="PrivatePersonDetails" type="PrivatePersonDetailsType">
                                        <xsd:annotation>
                                            <xsd:documentation>Детали физического лица</xsd:documentation>
                                        </xsd:annotation>
                                    </xsd:element>
                                    <xsd:element name="OrganizationDetails" type="OrganizationDetailsType">
                                        <xsd:annotation>
                                            <xsd:documentation>Детали юридического лица</xsd:documentation>
                                        </xsd:annotation>
                                    </xsd:element>
                                </xsd:choice>
                                <xsd:element name="DocRecipient" type="xsd:boolean">
                                    <xsd:annotation>
                                        <xsd:documentation>Отметка о получении нотариально оформленного документа </xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="GenericDescription" type="xsd:string" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Обобщенные данные обратившегося лица</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Sign" type="xsd:string" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Изображение подписи обратившегося лица (base64 encoded .jpg)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <!--================================ типы для записи о нотариальном документе-->
                        <xsd:complexType name="NotaryType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Cведения о нотариусе</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="NotaryName" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО нотариуса</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="JobTitleFull" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Должность нотариуса, включая наименование нотариального округа/наименование государственной нотариальной конторы для гос. нотариусов</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="NotaryID" type="String8Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Федеральный № нотариуса</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="AssistantType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Cведения о врио нотариуса</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="AssistantName" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО врио</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="JobTitleFull" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Статус врио, ФИО и должность нотариуса, наименование нотариального округа/наименование государственной нотариальной конторы для гос. нотариусов</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="NotaryID" type="String8Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Федеральный № нотариуса</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="AssistantID" type="String8Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Федеральный № врио</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="LocalOfficialType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Cведения о главе/должностном лице администрации</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="OfficialName" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО лица</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="JobTitleFull" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Должность лица и наименование местной администрации или органа местного самоуправления</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="RegionCode" type="RegionCodeType">
                                    <xsd:annotation>
                                        <xsd:documentation>Код субъекта Российской Федерации</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Email" type="EmailType">
                                    <xsd:annotation>
                                        <xsd:documentation>Адрес электронной почты</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="ConsularOfficialType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Cведения о должностном лице консульского учреждения</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="OfficialName" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО лица</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="JobTitleFull" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Должность лица, включая наименование консульского учреждения</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="CountryCode" type="CountryCodeType">
                                    <xsd:annotation>
                                        <xsd:documentation>Код страны нахождения консульского учреждения</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="ActCertifierType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Cведения о лице, совершившем нотариальное действие</xsd:documentation>
                            </xsd:annotation>
                            <xsd:choice>
                                <xsd:element name="Notary" type="NotaryType">
                                    <xsd:annotation>
                                        <xsd:documentation>Нотариус или нотариус ГНК</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Assistant" type="AssistantType">
                                    <xsd:annotation>
                                        <xsd:documentation>Врио нотариуса</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="LocalOfficial" type="LocalOfficialType">
                                    <xsd:annotation>
                                        <xsd:documentation>Глава администрации или должностное лицо</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ConsularOfficial" type="ConsularOfficialType">
                                    <xsd:annotation>
                                        <xsd:documentation>Должностное лицо консульского учреждения</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:choice>
                        </xsd:complexType>
                        <xsd:complexType name="SenderType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Cведения о лице, внесшем сведения о нотариальном действии</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="SenderName" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>ФИО</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="JobTitle" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Должность</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="SenderID" type="String8Type" minOccurs="1">
                                    <xsd:annotation>
                                        <xsd:documentation>Федеральный № пользователя ЕИС - сотрудника НП или ФНП</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="ActTypeType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Вид нотариального действия</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="ActCode" type="xsd:positiveInteger">
                                    <xsd:annotation>
                                        <xsd:documentation>Код вида нотариального действия</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="DocName" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Наименование нотариального документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="PaymentType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Тарифы, взысканные за совершение нотариального действия</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="Duty" type="MoneyType">
                                    <xsd:annotation>
                                        <xsd:documentation>Cумма государственной пошлины (нотариального тарифа)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Services" type="MoneyType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Сумма, полученная за оказание услуг правового и технического характера</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Exempt" type="MoneyType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Сумма государственной пошлины (нотариального тарифа), не взысканная в связи с предоставлением льготы</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ExemptReason" type="String1-255Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Основание для освобождения от уплаты государственной пошлины (нотариального тарифа)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Return" type="MoneyType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Сумма государственной пошлины (нотариального тарифа), возвращенная полностью или частично</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ReturnReason" type="String1-255Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Реквизиты документа (серия, номер, дата выдачи и наименование органа, выдавшего документ), на основании которого возвращается государственная пошлина (нотариальный тариф);</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Currency" type="CurrencyCodeType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Символьный код валюты платежа в соответствии с Общероссийским классификатором валют. Для платежей в рублях РФ является необязательным элементом.</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="OldActDataType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Данные о ранее удостоверенной сделке</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="DocDate" type="DateType">
                                    <xsd:annotation>
                                        <xsd:documentation>Дата нотариального документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="DocRegnum" type="DocRegnumType">
                                    <xsd:annotation>
                                        <xsd:documentation>Реестровый номер документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ActCertifier" type="String1-255Type">
                                    <xsd:annotation>
                                        <xsd:documentation>Лицо, совершившее нотариальное действие</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ServerID" type="xsd:unsignedLong" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Регистрационный номер в реестре нотариальных действий ЕИС нотариата</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="DocDataType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Основные данные нотариально удостоверенного документа</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="DocDate" type="DateType">
                                    <xsd:annotation>
                                        <xsd:documentation>Дата нотариального документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="DocRegnum" type="DocRegnumType">
                                    <xsd:annotation>
                                        <xsd:documentation>Реестровый номер документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Persons">
                                    <xsd:annotation>
                                        <xsd:documentation>Сведения о лицах, обратившихся за совершением нотариального действия</xsd:documentation>
                                    </xsd:annotation>
                                    <xsd:complexType>
                                        <xsd:sequence>
                                            <xsd:element name="Person" type="PersonDetailsType" maxOccurs="unbounded">
                                                <xsd:annotation>
                                                    <xsd:documentation>Сторона, обратившаяся за совершением нотариального действия</xsd:documentation>
                                                </xsd:annotation>
                                            </xsd:element>
                                        </xsd:sequence>
                                    </xsd:complexType>
                                </xsd:element>
                                <xsd:element name="ActType" type="ActTypeType">
                                    <xsd:annotation>
                                        <xsd:documentation>Вид нотариального действия с указанием наименования нотариально оформленного документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="DocBody" type="String1-NType">
                                    <xsd:annotation>
                                        <xsd:documentation>Содержание нотариального действия</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="DocBlanks" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Серия и номер бланков, используемых для совершения нотариального действия</xsd:documentation>
                                    </xsd:annotation>
                                    <xsd:complexType>
                                        <xsd:sequence>
                                            <xsd:element name="Blank" type="String1-20Type" maxOccurs="unbounded"/>
                                        </xsd:sequence>
                                    </xsd:complexType>
                                </xsd:element>
                                <xsd:element name="ActCertifier" type="ActCertifierType">
                                    <xsd:annotation>
                                        <xsd:documentation>Лицо, совершившее нотариальное действие</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Sender" type="SenderType" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Сведения о лице, внесшем сведения о нотариальном действии, совершенном лицом, не являющимся нотариусом</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Payment" type="PaymentType">
                                    <xsd:annotation>
                                        <xsd:documentation>Сведения об оплате за совершение нотариального действия</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ChangesInfo" type="String1-255Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Сведения об изменении, внесенном в нотариально оформленный документ и (или) в запись реестра нотариальных действий </xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="OldActInfo" type="String1-255Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Сведения о ранее удостоверенной сделке, с которой связано совершение регистрируемого нотариального действия по изменению, расторжению или отмене этой сделки</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="OldActs" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Список ранее удостоверенных сделок</xsd:documentation>
                                    </xsd:annotation>
                                    <xsd:complexType>
                                        <xsd:sequence>
                                            <xsd:element name="OldAct" type="OldActDataType" maxOccurs="unbounded">
                                                <xsd:annotation>
                                                    <xsd:documentation>Сведения о ранее удостоверенной сделке</xsd:documentation>
                                                </xsd:annotation>
                                            </xsd:element>
                                        </xsd:sequence>
                                    </xsd:complexType>
                                </xsd:element>
                                <xsd:element name="Notes" type="String1-255Type" minOccurs="0">
                                    <xsd:annotation>
                                        <xsd:documentation>Особые отметки</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                            <xsd:attribute name="version" type="xsd:string" fixed="2.1"/>
                        </xsd:complexType>
                        <!--================================ типы для приема сообщений об удостоверенных документах-->
                        <xsd:complexType name="SourceDocDataType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Основные данные зарегистрированного документа для квитанции</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="DocDate" type="DateType">
                                    <xsd:annotation>
                                        <xsd:documentation>Дата нотариального документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="DocRegnum" type="DocRegnumType">
                                    <xsd:annotation>
                                        <xsd:documentation>Реестровый номер документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="ActType" type="ActTypeType">
                                    <xsd:annotation>
                                        <xsd:documentation>Вид нотариального действия с указанием наименования нотариально оформленного документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <xsd:complexType name="MessageType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Сообщение об удостоверенном документе в нотариальную палату</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="MessageID" type="MessageIDType">
                                    <xsd:annotation>
                                        <xsd:documentation>Уникальный идентификатор сообщения (рекомендуется на базе GUID)</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:choice>
                                    <xsd:element name="Create">
                                        <xsd:annotation>
                                            <xsd:documentation>Сообщение о новом удостовереном документе</xsd:documentation>
                                        </xsd:annotation>
                                        <xsd:complexType>
                                            <xsd:sequence>
                                                <xsd:element name="DocData" type="DocDataType">
                                                    <xsd:annotation>
                                                        <xsd:documentation>Данные удостоверенного документа (отсутствует только для аннулируемых документов)</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                            </xsd:sequence>
                                        </xsd:complexType>
                                    </xsd:element>
                                    <xsd:element name="Edit">
                                        <xsd:annotation>
                                            <xsd:documentation>Сообщение об изменении ранее зарегистрированного документа</xsd:documentation>
                                        </xsd:annotation>
                                        <xsd:complexType>
                                            <xsd:sequence>
                                                <xsd:element name="EISDocRegnum" type="EISDocRegnumType">
                                                    <xsd:annotation>
                                                        <xsd:documentation>Регистрационный номер изменяемого документа в реестре нотариальных действий ЕИС</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                                <xsd:element name="DocData" type="DocDataType">
                                                    <xsd:annotation>
                                                        <xsd:documentation>Данные удостоверенного документа (отсутствует только для аннулируемых документов)</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                            </xsd:sequence>
                                        </xsd:complexType>
                                    </xsd:element>
                                    <xsd:element name="Delete">
                                        <xsd:annotation>
                                            <xsd:documentation>Сообщение об аннулировании ранее зарегистрированного документа</xsd:documentation>
                                        </xsd:annotation>
                                        <xsd:complexType>
                                            <xsd:sequence>
                                                <xsd:element name="EISDocRegnum" type="EISDocRegnumType">
                                                    <xsd:annotation>
                                                        <xsd:documentation>Регистрационный номер аннулируемого документа в реестре нотариальных действий ЕИС</xsd:documentation>
                                                    </xsd:annotation>
                                                </xsd:element>
                                            </xsd:sequence>
                                        </xsd:complexType>
                                    </xsd:element>
                                </xsd:choice>
                            </xsd:sequence>
                            <xsd:attribute name="version" type="xsd:string" fixed="2.1"/>
                        </xsd:complexType>
                        <xsd:complexType name="ReceiptType">
                            <xsd:annotation>
                                <xsd:documentation>Тип Квитанция о результате регистрации документа</xsd:documentation>
                            </xsd:annotation>
                            <xsd:sequence>
                                <xsd:element name="MessageID" type="MessageIDType">
                                    <xsd:annotation>
                                        <xsd:documentation>Идентификатор сообщения, в ответ на которое сформирована квитанция</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Status">
                                    <xsd:annotation>
                                        <xsd:documentation>Результат регистрации</xsd:documentation>
                                    </xsd:annotation>
                                    <xsd:complexType>
                                        <xsd:choice>
                                            <xsd:element name="Success">
                                                <xsd:annotation>
                                                    <xsd:documentation>Успешная регистрация</xsd:documentation>
                                                </xsd:annotation>
                                                <xsd:complexType>
                                                    <xsd:sequence>
                                                        <xsd:element name="EISDocRegnum" type="EISDocRegnumType">
                                                            <xsd:annotation>
                                                                <xsd:documentation>Регистрационный номер документа в реестре нотариальных действий ЕИС</xsd:documentation>
                                                            </xsd:annotation>
                                                        </xsd:element>
                                                        <xsd:element name="EISDocRegtime" type="DateTimeType">
                                                            <xsd:annotation>
                                                                <xsd:documentation>Дата и время регистрации документа в реестре нотариальных действий ЕИС</xsd:documentation>
                                                            </xsd:annotation>
                                                        </xsd:element>
                                                    </xsd:sequence>
                                                </xsd:complexType>
                                            </xsd:element>
                                            <xsd:element name="Error">
                                                <xsd:annotation>
                                                    <xsd:documentation>Отказ в регистрации</xsd:documentation>
                                                </xsd:annotation>
                                                <xsd:complexType>
                                                    <xsd:sequence>
                                                        <xsd:element name="Reason" type="String1-255Type">
                                                            <xsd:annotation>
                                                                <xsd:documentation>Причина отказа в регистрации</xsd:documentation>
                                                            </xsd:annotation>
                                                        </xsd:element>
                                                    </xsd:sequence>
                                                </xsd:complexType>
                                            </xsd:element>
                                        </xsd:choice>
                                    </xsd:complexType>
                                </xsd:element>
                                <xsd:element name="SourceDocData" type="SourceDocDataType">
                                    <xsd:annotation>
                                        <xsd:documentation>Данные исходного документа</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                                <xsd:element name="Sender" type="SenderType">
                                    <xsd:annotation>
                                        <xsd:documentation>Сведения о лице, внесшем сведения о нотариальном действии в реестр нотариальных действий ЕИС или отказавшем в его регистрации</xsd:documentation>
                                    </xsd:annotation>
                                </xsd:element>
                            </xsd:sequence>
                        </xsd:complexType>
                        <!--================================ XML документы для приема сообщений об удостоверенных документах-->
                        <xsd:element name="Receipt" type="ReceiptType">
                            <xsd:annotation>
                                <xsd:documentation>Квитанция о результате регистрации документа</xsd:documentation>
                            </xsd:annotation>
                        </xsd:element>
                        <xsd:element name="Message" type="MessageType">
                            <xsd:annotation>
                                <xsd:documentation>Сообщение об удостоверенном документе в нотариальную палату</xsd:documentation>
                            </xsd:annotation>
                        </xsd:element>
                    </xsd:schema>
    End Sub

#End Region

    ''' <summary>
    ''' Reads a receipt of the registry: it is checked against the schema above first, and only a
    ''' receipt without errors has its status shown.
    ''' </summary>
    Private Sub LoadReceiptToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LoadReceiptToolStripMenuItem.Click
        ' Every step of the handler runs inside this Try, including the dialog, CheckXML, loading
        ' the file and each XPath lookup. Any exception from any of them goes to the Catch at the
        ' end. The Catch shows the message and shuts the application down, so there is no path
        ' where a failure returns the user to the form with an error. An early Exit Sub inside the
        ' Try is not an exception, so it leaves the form running.
        Try
            ' VB's Or does not short-circuit, so both operands are always evaluated. ShowDialog
            ' runs exactly once, and FileName is read whatever button was pressed. Cancel or
            ' closing the dialog gives a result other than OK, and the handler returns quietly. An
            ' OK with an empty FileName also returns. Nothing below runs in either case, and path
            ' keeps its previous value. Only a non-empty name confirmed with OK goes on.
            If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Or OpenFileDialog1.FileName = "" Then
                Exit Sub
            End If

            ' path is form-level state, and it is assigned before CheckXML runs and before the
            ' XPathDocument below is built from it. CheckXML takes no arguments, so it can only
            ' reach the chosen file through fields such as this one. Moving this assignment below
            ' the call would leave both steps working from whatever path held before. The value
            ' stays set after a failed load as well.
            path = OpenFileDialog1.FileName
            ' CheckXML takes no arguments and returns nothing. Its outcome reaches this handler
            ' only through the form field errors, which is tested on the next line. The call must
            ' come before the receipt is opened with XPathDocument. Otherwise the status would be
            ' shown without any regard to that flag.
            CheckXML()
            ' errors is read only after CheckXML returns, and it is never reset in this handler.
            ' Its value is whatever the form holds at that moment. When it is True, the handler
            ' stops before the receipt is parsed, so no status box from this method appears for
            ' that file.
            If errors Then
                ' This is a plain return, not an exception. The Catch below does not run here, and
                ' the application stays open.
                Exit Sub
            End If

            'Чтение квитанции
            Dim receipt As XPathNavigator = New XPathDocument(path).CreateNavigator()
            ' The manager is built on the navigator's own NameTable so the prefixes it maps line
            ' up with the names the document interned while loading. It is needed because the
            ' schema built in Xsd sets a targetNamespace and elementFormDefault="qualified".
            ' Receipt and every element inside it therefore live in that namespace. An XPath such
            ' as /Receipt with no prefix matches only elements with no namespace, so it would find
            ' nothing.
            Dim ns As New XmlNamespaceManager(receipt.NameTable)
            ' The prefix r is arbitrary and exists only inside these XPath expressions. What must
            ' match is the URI, which has to equal the targetNamespace of the schema in Xsd
            ' character for character. Because local elements are qualified, every step in each
            ' path below needs the r: prefix, not just the root. For example,
            ' /r:Receipt/SourceDocData would return Nothing.
            ns.AddNamespace("r", "http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0")
            ' SelectSingleNode returns Nothing when the path matches no node. Calling .Value on
            ' Nothing throws, and that lands in the Catch, which closes the application.
            ' ReceiptType makes SourceDocData required, together with its DocRegnum and DocDate,
            ' so a receipt that follows the schema has both. Value returns the text exactly as
            ' written, so DocDate appears in its ГГГГ-ММ-ДД form. For DocRegnum "1-123" the text
            ' begins "Квитанция на сведения № 1-123 от " followed by that date. The two vbCrLf
            ' leave one blank line before the status part.
            Dim text As String = "Квитанция на сведения № " & receipt.SelectSingleNode("/r:Receipt/r:SourceDocData/r:DocRegnum", ns).Value & _
                                 " от " & receipt.SelectSingleNode("/r:Receipt/r:SourceDocData/r:DocDate", ns).Value & vbCrLf & vbCrLf
            ' In ReceiptType, Status is an xsd:choice of Success or Error, so a conforming receipt
            ' has exactly one of them. Only Success is looked up here, and its presence alone
            ' decides the branch. Keeping the node lets the next lookups use short paths relative
            ' to Success instead of repeating the absolute path.
            Dim success As XPathNavigator = receipt.SelectSingleNode("/r:Receipt/r:Status/r:Success", ns)
            ' A non-Nothing result means a Success element exists, and everything else is treated
            ' as a refusal. If a receipt had neither Success nor Error, the Else lookup for
            ' Error/Reason would return Nothing. Its .Value would then throw and end in the Catch.
            If success IsNot Nothing Then
                ' The paths r:EISDocRegnum and r:EISDocRegtime have no leading slash, so they are
                ' evaluated from the Success node found above, not from the document root. Both
                ' are required children of Success in the schema. EISDocRegtime is a DateTimeType,
                ' and its raw text is shown unchanged in ГГГГ-ММ-ДДTЧЧ:ММ:СС form. No parsing or
                ' reformatting happens, and no line break follows it.
                text &= "Сведения зарегистрированы." & vbCrLf & _
                        "Регистрационный номер ЕИС: " & success.SelectSingleNode("r:EISDocRegnum", ns).Value & vbCrLf & _
                        "Время регистрации: " & success.SelectSingleNode("r:EISDocRegtime", ns).Value
            Else
                ' This branch assumes the choice resolved to Error. Reason is required there and
                ' typed String1-255Type, so in a conforming receipt it holds 1 to 255 characters.
                ' An absolute path is used because no navigator for the Error node was kept.
                text &= "Сведения не приняты." & vbCrLf & _
                        "Причина: " & receipt.SelectSingleNode("/r:Receipt/r:Status/r:Error/r:Reason", ns).Value
            End If
            ' The message box is shown only when every lookup above returned a node. It is modal,
            ' so the handler does not return until the user dismisses it. The text has two parts:
            ' the header line with the registry number and date, a blank line, then either the
            ' registration number and time or the refusal reason.
            MsgBox(text)
        Catch ex As Exception
            ' The exception's message is appended after a fixed prefix. With two String operands,
            ' + concatenates just as & does. The box is modal, so the user sees the message before
            ' the shutdown request on the next line is made.
            MsgBox("Ошибка. " + ex.Message)
            ' Application.Exit asks every message loop to stop and closes the application's forms.
            ' The handler itself still returns normally through End Sub, and the shutdown takes
            ' effect once control goes back to the message loop. As a result, any exception here,
            ' from a missing node to an unreadable file, ends the whole program rather than just
            ' this load.
            Application.Exit()
        End Try
    End Sub

End Class
