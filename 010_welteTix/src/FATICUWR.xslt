<?xml version="1.0" encoding="utf-8"?>
<!-- Shows a serialized underwriting request as HTML for frmViewReqResponse: one row per element,
     nested elements indented under their parent, empty elements left out. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" indent="yes"/>
  <xsl:template match="/">
    <html>
      <body style="font-family:Segoe UI;font-size:10pt">
        <table>
          <xsl:apply-templates select="*"/>
        </table>
      </body>
    </html>
  </xsl:template>
  <xsl:template match="*">
    <xsl:if test="normalize-space(.) != ''">
      <tr>
        <td style="padding-left:{count(ancestor::*) * 12}px;font-weight:bold;vertical-align:top">
          <xsl:value-of select="local-name()"/>
        </td>
        <td>
          <xsl:if test="not(*)">
            <xsl:value-of select="."/>
          </xsl:if>
        </td>
      </tr>
      <xsl:apply-templates select="*"/>
    </xsl:if>
  </xsl:template>
</xsl:stylesheet>
