<?xml version="1.0"?>
<!-- Derives from a hand-written CSDL, as part=ssdl, msl or sql: the SQLite store model, its mapping (table = entity set,
     column = property) and the script that creates the tables. An association without ReferentialConstraint is
     independent: its principal's key becomes a column of the dependent's table. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform" xmlns:e="http://schemas.microsoft.com/ado/2009/11/edm"
  xmlns:a="http://schemas.microsoft.com/ado/2009/02/edm/annotation" exclude-result-prefixes="e a">
  <xsl:output indent="yes" omit-xml-declaration="yes" encoding="us-ascii"/>
  <xsl:param name="part"/>
  <xsl:variable name="ns" select="/e:Schema/@Namespace"/>
  <xsl:variable name="types" select="' Int32:int String:nvarchar DateTime:datetime Boolean:bit Double:float '"/>
  <xsl:variable name="independent" select="/e:Schema/e:Association[not(e:ReferentialConstraint)]"/>
  <xsl:key name="type" match="e:EntityType" use="@Name"/>
  <xsl:key name="set" match="e:EntitySet" use="substring-after(@EntityType, '.')"/>

  <xsl:template match="/e:Schema">
    <xsl:variable name="sets" select="e:EntityContainer/e:EntitySet"/>
    <xsl:choose>
      <xsl:when test="$part = 'ssdl'">
        <Schema Namespace="{$ns}.Store" Alias="Self" Provider="System.Data.SQLite.EF6" ProviderManifestToken="data source="
          xmlns="http://schemas.microsoft.com/ado/2009/11/edm/ssdl">
          <EntityContainer Name="Store">
            <xsl:for-each select="$sets"><EntitySet Name="{@Name}" EntityType="Self.{@Name}"/></xsl:for-each>
          </EntityContainer>
          <xsl:for-each select="$sets">
            <xsl:variable name="t" select="key('type', substring-after(@EntityType, '.'))"/>
            <EntityType Name="{@Name}">
              <Key><xsl:for-each select="$t/e:Key/e:PropertyRef"><PropertyRef Name="{@Name}"/></xsl:for-each></Key>
              <xsl:apply-templates select="." mode="columns"/>
            </EntityType>
          </xsl:for-each>
        </Schema>
      </xsl:when>
      <xsl:when test="$part = 'msl'">
        <Mapping Space="C-S" xmlns="http://schemas.microsoft.com/ado/2009/11/mapping/cs">
          <EntityContainerMapping StorageEntityContainer="Store" CdmEntityContainer="{e:EntityContainer/@Name}">
            <xsl:for-each select="$sets">
              <EntitySetMapping Name="{@Name}">
                <EntityTypeMapping TypeName="{$ns}.{substring-after(@EntityType, '.')}">
                  <MappingFragment StoreEntitySet="{@Name}">
                    <xsl:for-each select="key('type', substring-after(@EntityType, '.'))/e:Property">
                      <ScalarProperty Name="{@Name}" ColumnName="{@Name}"/>
                    </xsl:for-each>
                  </MappingFragment>
                </EntityTypeMapping>
              </EntitySetMapping>
            </xsl:for-each>
            <xsl:for-each select="e:EntityContainer/e:AssociationSet[substring-after(@Association, '.') = $independent/@Name]">
              <xsl:variable name="assoc" select="$independent[@Name = substring-after(current()/@Association, '.')]"/>
              <xsl:variable name="principalKey" select="key('type', substring-after($assoc/e:End[@Multiplicity != '*']/@Type, '.'))/e:Key/e:PropertyRef/@Name"/>
              <AssociationSetMapping Name="{@Name}" TypeName="{$ns}.{$assoc/@Name}" StoreEntitySet="{key('set', substring-after($assoc/e:End[@Multiplicity = '*']/@Type, '.'))/@Name}">
                <xsl:for-each select="$assoc/e:End">
                  <EndProperty Name="{@Role}">
                    <xsl:for-each select="key('type', substring-after(@Type, '.'))/e:Key/e:PropertyRef">
                      <ScalarProperty Name="{@Name}" ColumnName="{@Name}"/>
                    </xsl:for-each>
                  </EndProperty>
                </xsl:for-each>
                <Condition ColumnName="{$principalKey}" IsNull="false"/>
              </AssociationSetMapping>
            </xsl:for-each>
          </EntityContainerMapping>
        </Mapping>
      </xsl:when>
      <xsl:otherwise>
        <xsl:for-each select="$sets">
          <xsl:variable name="t" select="key('type', substring-after(@EntityType, '.'))"/>
          <xsl:value-of select="concat('CREATE TABLE &quot;', @Name, '&quot; (')"/>
          <xsl:apply-templates select="." mode="columns"/>
          <xsl:if test="not($t/e:Property/@a:StoreGeneratedPattern)">
            <xsl:text>, PRIMARY KEY (</xsl:text>
            <xsl:for-each select="$t/e:Key/e:PropertyRef">
              <xsl:if test="position() > 1">, </xsl:if>
              <xsl:value-of select="concat('&quot;', @Name, '&quot;')"/>
            </xsl:for-each>
            <xsl:text>)</xsl:text>
          </xsl:if>
          <xsl:text>);&#10;</xsl:text>
        </xsl:for-each>
      </xsl:otherwise>
    </xsl:choose>
  </xsl:template>

  <!-- The columns of an entity set's table, as SSDL properties or as SQL: the properties of its type, then the
       principal's key of each independent association whose dependent it is. -->
  <xsl:template match="e:EntitySet" mode="columns">
    <xsl:variable name="t" select="key('type', substring-after(@EntityType, '.'))"/>
    <xsl:for-each select="$t/e:Property | $independent[substring-after(e:End[@Multiplicity = '*']/@Type, '.') = $t/@Name]">
      <xsl:variable name="p" select="self::e:Property | key('type', substring-after(e:End[@Multiplicity != '*']/@Type, '.'))/e:Property[@Name = ../e:Key/e:PropertyRef/@Name]"/>
      <xsl:variable name="storeType" select="substring-before(substring-after($types, concat(' ', $p/@Type, ':')), ' ')"/>
      <xsl:variable name="notNull" select="self::e:Property/@Nullable = 'false'"/>
      <xsl:variable name="identity" select="self::e:Property/@a:StoreGeneratedPattern"/>
      <xsl:choose>
        <xsl:when test="$part = 'ssdl'">
          <Property Name="{$p/@Name}" Type="{$storeType}" Nullable="{not($notNull)}" xmlns="http://schemas.microsoft.com/ado/2009/11/edm/ssdl">
            <xsl:if test="$identity"><xsl:attribute name="StoreGeneratedPattern">Identity</xsl:attribute></xsl:if>
          </Property>
        </xsl:when>
        <xsl:otherwise>
          <xsl:if test="position() > 1">, </xsl:if>
          <xsl:value-of select="concat('&quot;', $p/@Name, '&quot; ')"/>
          <xsl:choose>
            <xsl:when test="$identity">integer PRIMARY KEY</xsl:when>
            <xsl:otherwise>
              <xsl:value-of select="$storeType"/>
              <xsl:if test="$notNull"> NOT NULL</xsl:if>
            </xsl:otherwise>
          </xsl:choose>
        </xsl:otherwise>
      </xsl:choose>
    </xsl:for-each>
  </xsl:template>
</xsl:stylesheet>
