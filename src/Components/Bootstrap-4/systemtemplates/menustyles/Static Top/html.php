<nav id="topnav" class="navbar navbar-expand-lg navbar-__navbartype bg-__navbarbgvariant navbar-__navbartextcolor">
	<a class="navbar-brand" href="./"><?php echo SITE_NAME; ?></a>
	__menuincludestatementnavbartopleft
	__ifloginconditionopen
	__menuincludestatementnavbartopright
	__usermenuincludestatement
	__ifloginconditionclose
</nav>
