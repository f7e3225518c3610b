<?xml version="1.0" encoding="utf-8"?>
<!-- The printed character sheet: turns the <name>.xml that printCharacter (characterUpdater.31.vb) writes into one
     HTML page. The character and each of its spirits get the same sections, in the order printCharacter writes them;
     a list whose only entry is the empty one printCharacter writes for "none" is left out. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:output method="html" encoding="utf-8" indent="yes"/>

  <xsl:template match="/aCharacter">
    <html>
      <head>
        <title><xsl:value-of select="character/name"/></title>
        <style>
          body { font: 9pt sans-serif; margin: 1em; }
          h1 { font-size: 14pt; margin: 0; }
          h2 { font-size: 11pt; margin: 0.8em 0 0.2em; border-bottom: 1px solid #000; }
          h3 { font-size: 9pt; margin: 0.5em 0 0.1em; }
          table { border-collapse: collapse; margin-bottom: 0.3em; }
          th, td { border: 1px solid #999; padding: 0 0.4em; text-align: left; }
          .sheet { page-break-inside: avoid; }
        </style>
      </head>
      <body>
        <xsl:apply-templates select="character | spirit"/>
      </body>
    </html>
  </xsl:template>

  <xsl:template match="character | spirit">
    <div class="sheet">
      <h1><xsl:value-of select="name"/></h1>
      <table>
        <tr><th>Player</th><td><xsl:value-of select="realName"/></td><th>Type</th><td><xsl:value-of select="type"/></td></tr>
        <tr><th>Race</th><td><xsl:value-of select="race"/></td><th>Magic type</th><td><xsl:value-of select="magicType"/></td></tr>
        <tr><th>Gender</th><td><xsl:value-of select="gender"/></td><th>Age</th><td><xsl:value-of select="age"/></td></tr>
        <tr><th>Nuyen</th><td><xsl:value-of select="nuyen"/></td><th>Description</th><td><xsl:value-of select="descrip"/></td></tr>
        <tr><th>Notes</th><td colspan="3"><xsl:value-of select="notes"/></td></tr>
      </table>

      <h2>Attributes</h2>
      <table>
        <tr><th></th><th>Natural</th><th>Augmented</th></tr>
        <tr><th>Body</th><td><xsl:value-of select="body"/></td><td><xsl:value-of select="augBody"/></td></tr>
        <tr><th>Quickness</th><td><xsl:value-of select="quick"/></td><td><xsl:value-of select="augQuick"/></td></tr>
        <tr><th>Strength</th><td><xsl:value-of select="str"/></td><td><xsl:value-of select="augStr"/></td></tr>
        <tr><th>Charisma</th><td><xsl:value-of select="char"/></td><td><xsl:value-of select="augChar"/></td></tr>
        <tr><th>Intelligence</th><td><xsl:value-of select="intel"/></td><td><xsl:value-of select="augIntel"/></td></tr>
        <tr><th>Willpower</th><td><xsl:value-of select="will"/></td><td><xsl:value-of select="augWill"/></td></tr>
        <tr><th>Reaction</th><td><xsl:value-of select="react"/></td><td><xsl:value-of select="augReact"/></td></tr>
        <tr><th>Initiative dice</th><td><xsl:value-of select="initDice"/></td><td><xsl:value-of select="augInitDice"/></td></tr>
        <tr><th>Animal Body / Quickness / Strength / Reaction</th>
          <td colspan="2"><xsl:value-of select="concat(animalBody, ' / ', animalQuick, ' / ', animalStr, ' / ', animalReact)"/></td></tr>
      </table>
      <table>
        <tr><th>Magic</th><td><xsl:value-of select="magic"/></td><th>Adept magic</th><td><xsl:value-of select="adeptMagic"/></td>
          <th>Initiate grade</th><td><xsl:value-of select="initiateGrade"/></td></tr>
        <tr><th>Essence</th><td><xsl:value-of select="essence"/></td><th>Essence index</th><td><xsl:value-of select="essenceIndex"/></td>
          <th>Bioware index</th><td><xsl:value-of select="bioIndex"/></td></tr>
      </table>

      <h2>Karma and pools</h2>
      <table>
        <tr><th>Good karma</th><th>Total karma</th><th>Karma pool</th><th>Combat</th><th>Animal combat</th><th>Spell</th>
          <th>Astral</th><th>Control</th><th>Decking</th><th>Task</th></tr>
        <tr><td><xsl:value-of select="goodKarma"/></td><td><xsl:value-of select="totalKarma"/></td>
          <td><xsl:value-of select="karmaPool"/></td><td><xsl:value-of select="combatPool"/></td>
          <td><xsl:value-of select="animalCombatPool"/></td><td><xsl:value-of select="spellPool"/></td>
          <td><xsl:value-of select="astralPool"/></td><td><xsl:value-of select="controlPool"/></td>
          <td><xsl:value-of select="deckingPool"/></td><td><xsl:value-of select="taskPool"/></td></tr>
      </table>
      <table>
        <tr><th>Stun</th><td><xsl:value-of select="stun"/></td><th>Physical</th><td><xsl:value-of select="physical"/></td>
          <th>Overflow</th><td><xsl:value-of select="overFlow"/></td></tr>
      </table>

      <xsl:call-template name="list"><xsl:with-param name="title">Credsticks</xsl:with-param><xsl:with-param name="rows" select="credstick"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Edges and flaws</xsl:with-param><xsl:with-param name="rows" select="edgeFlaw"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Contacts</xsl:with-param><xsl:with-param name="rows" select="contact"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Skills</xsl:with-param><xsl:with-param name="rows" select="skill"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Cyberware, bioware and nanoware</xsl:with-param><xsl:with-param name="rows" select="cyber"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Spells</xsl:with-param><xsl:with-param name="rows" select="spell"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Powers</xsl:with-param><xsl:with-param name="rows" select="power"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Geasa</xsl:with-param><xsl:with-param name="rows" select="geas"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Weapons</xsl:with-param><xsl:with-param name="rows" select="weapon"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Gear</xsl:with-param><xsl:with-param name="rows" select="gear"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Cyberdecks</xsl:with-param><xsl:with-param name="rows" select="deck"/></xsl:call-template>
      <xsl:call-template name="list"><xsl:with-param name="title">Vehicles and drones</xsl:with-param><xsl:with-param name="rows" select="vehicle"/></xsl:call-template>
    </div>
  </xsl:template>

  <!-- One table per list: a column per child element, a row per entry whose first child is not empty. -->
  <xsl:template name="list">
    <xsl:param name="title"/>
    <xsl:param name="rows"/>
    <xsl:if test="$rows[string(*[1]) != '']">
      <h3><xsl:value-of select="$title"/></h3>
      <table>
        <tr><xsl:for-each select="$rows[1]/*"><th><xsl:value-of select="local-name()"/></th></xsl:for-each></tr>
        <xsl:for-each select="$rows[string(*[1]) != '']">
          <tr><xsl:for-each select="*"><td><xsl:value-of select="."/></td></xsl:for-each></tr>
        </xsl:for-each>
      </table>
    </xsl:if>
  </xsl:template>
</xsl:stylesheet>
