<nav id="topnav" class="navbar navbar-expand-lg fixed-top navbar-__navbartype bg-__navbarbgvariant navbar-__navbartextcolor">
	<a class="navbar-brand" href="./"><?php echo SITE_NAME; ?></a>
	__ifloginconditionopen
	__menuincludestatementnavbartopright
	__usermenuincludestatement
	__ifloginconditionclose
</nav>
<div id="sidebar" class="sidenav sidenav-__sidenavfixedpos bg-__sidenavbarbgvariant navbar-__sidenavbartextcolor">
	__ifloginconditionopen
	__userprofileincludestatement
	__menuincludestatementnavbarsideleft
	__ifloginconditionclose
</div>
